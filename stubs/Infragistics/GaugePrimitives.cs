// Stand-in for the gauge library's scene primitives (can't be had here): annotations render
// into a PrimitiveCollection of Box, Ellipse and Text, which UltraGauge then paints with GDI+.
using System.Collections.ObjectModel;
using System.Drawing;

namespace Infragistics.UltraGauge.Resources
{
	// A shape in the scene: its bounds, fill brush and the gauge object it came from.
	public abstract class Primitive
	{
		public GaugeAppearanceObject Element { get; set; }
		public Rectangle Bounds { get; set; }
		public BrushElement BrushElement { get; set; }
	}

	public class PrimitiveCollection : Collection<Primitive>
	{
	}

	public class Box : Primitive
	{
		public StrokeElement StrokeElement { get; set; }

		// Corner radius as a percentage of half the shorter side; 0 gives square corners.
		public double CornerExtent { get; set; }
	}

	public class Ellipse : Primitive
	{
		public StrokeElement StrokeElement { get; set; }
	}

	// Text centred in Bounds and rotated about its centre by RotationAngle degrees.
	public class Text : Primitive
	{
		public static readonly Font FONT_DEFAULT = new Font("Arial", 8f);

		public string TextString { get; set; }
		public Font Font { get; set; }
		public double RotationAngle { get; set; }
	}
}
