' The dialogs are driven one at a time on the test's own thread.
<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>
