using System;
using System.Drawing;
using Infragistics.UltraGauge.Resources;
using Xunit;

// The gauge fragment's annotations (002_Infragistics/src/UltraGauge/Resources/GaugeAppearanceObject.cs),
// run on the gauge stand-in.
public class GaugeAnnotationTests
{
	static BoxAnnotation NewBox(string key, string text)
	{
		BoxAnnotation box = new BoxAnnotation();
		box.Key = key;
		box.Label.FormatString = text;
		return box;
	}

	[Fact]
	public void CollectionFindsByKeyAndClonesIndependently()
	{
		GaugeAnnotationCollection annotations = new GaugeAnnotationCollection();
		annotations.Add(NewBox("title", "Title"));
		annotations.Add(NewBox("status", "Status"));

		Assert.Same(annotations[0], annotations.FromKey("title"));
		Assert.Same(annotations[1], annotations.FromKey("status"));
		Assert.Null(annotations.FromKey("missing"));

		GaugeAnnotationCollection copy = (GaugeAnnotationCollection)annotations.Clone();
		Assert.Equal(2, copy.Count);
		Assert.Equal(new[] { "title", "status" }, new[] { copy[0].Key, copy[1].Key });
		Assert.NotSame(annotations[0], copy[0]);
		Assert.NotSame(annotations[1], copy[1]);

		copy[0].Key = "renamed";
		((BoxAnnotation)copy[0]).Label.FormatString = "Changed";
		Assert.Equal("title", annotations[0].Key);
		Assert.Equal("Title", ((BoxAnnotation)annotations[0]).Label.FormatString);
	}

	[Fact]
	public void BoxInPercentRendersABoxThenItsLabelInsideTheSource()
	{
		BoxAnnotation box = NewBox("b", "Loading");
		box.BoundsMeasure = Measure.Percent;
		box.Bounds = new Rectangle(10, 20, 50, 50);
		Rectangle source = new Rectangle(0, 0, 200, 100);
		PrimitiveCollection scene = new PrimitiveCollection();

		box.Render(scene, source);

		Assert.Equal(2, scene.Count);
		Box shape = Assert.IsType<Box>(scene[0]);
		Text label = Assert.IsType<Text>(scene[1]);
		Assert.Equal(new Rectangle(20, 20, 100, 50), shape.Bounds);
		Assert.Equal(shape.Bounds, label.Bounds);
		Assert.True(source.Contains(label.Bounds));
		Assert.Equal("Loading", label.TextString);
	}

	[Fact]
	public void ZeroWidthTakesTheMeasuredTextWidth()
	{
		BoxAnnotation box = NewBox(null, "A longer label");
		box.Bounds = new Rectangle(5, 5, 0, 20);
		PrimitiveCollection scene = new PrimitiveCollection();

		box.Render(scene, new Rectangle(0, 0, 300, 100));

		SizeF measured = Platform.GetStringSizePixels("A longer label", box.Label.Font);
		Assert.True(measured.Width > 0);
		Assert.Equal(new Rectangle(5, 5, (int)Math.Ceiling(measured.Width * 1.1f), 20), scene[0].Bounds);
		Assert.Equal(scene[0].Bounds, scene[1].Bounds);
	}
}
