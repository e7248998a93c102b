using System;
using System.Collections;
using System.Configuration.Install;

// Plays the setup program's part for InstallClass: hands it the folder that holds the
// RhythmSales file as the "dir" parameter, then runs Install and Commit.
// Usage: SystemDrive=<folder> MONO_IOMAP=all mono Setup.exe <folder holding RhythmSales>
public static class Setup
{
	public static int Main(string[] args)
	{
		if (args.Length != 1)
		{
			Console.Error.WriteLine("usage: Setup.exe <folder holding RhythmSales>");
			return 2;
		}
		Run(args[0]);
		Console.WriteLine(Environment.GetEnvironmentVariable("SystemDrive") + "/ObdeVia/RhythmSales/");
		return 0;
	}

	public static void Run(string folder)
	{
		// The setup program passes /dir=<folder>/. Mono's InstallContext keeps the "/" in the key
		// and lowercases the value, so the parameter is given in its parsed form.
		InstallContext context = new InstallContext();
		context.Parameters["dir"] = folder.TrimEnd('/') + "/";

		InstallClass.InstallClass installer = new InstallClass.InstallClass();
		installer.Context = context;
		IDictionary state = new Hashtable();
		installer.Install(state);
		installer.Commit(state);
	}
}
