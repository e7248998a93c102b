// Stand-in for the gauge library's brush elements (can't be had here): the brush, stroke and
// colour-stop types the designer code sets up. Each brush turns into a GDI+ brush through
// CreateBrush; Fill paints a path with it (BrushElementGroup paints its members in order).
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Drawing2D;

namespace Infragistics.UltraGauge.Resources
{
	public enum Gradient
	{
		Horizontal,
		Vertical,
		DiagonalRight,
		VerticalCenter
	}

	public enum Texture
	{
		VerticalLines,
		VerticalLines2
	}

	// Base of all brushes.
	public abstract class BrushElement : GaugeCollectionObject
	{
		// Area the brush paints, relative to the shape's bounds; empty means the whole shape.
		internal Rectangle relativeBounds;
		internal Measure relativeBoundsMeasure;

		protected BrushElement() : base(null)
		{
		}

		// The GDI+ brush for an area; null paints nothing.
		internal virtual Brush CreateBrush(RectangleF bounds)
		{
			return null;
		}

		// Fills path, shrunk to the relative bounds when they are set.
		internal virtual void Fill(Graphics g, GraphicsPath path)
		{
			RectangleF b = path.GetBounds(), r = b;
			Rectangle rel = this.relativeBounds;
			if (!rel.IsEmpty)
				r = this.relativeBoundsMeasure == Measure.Percent
					? new RectangleF(b.X + b.Width * rel.X / 100f, b.Y + b.Height * rel.Y / 100f, b.Width * rel.Width / 100f, b.Height * rel.Height / 100f)
					: new RectangleF(b.X + rel.X, b.Y + rel.Y, rel.Width, rel.Height);
			if (r.Width < 1 || r.Height < 1)
				return;

			using (GraphicsPath p = (GraphicsPath)path.Clone())
			{
				if (r != b)
					using (Matrix m = new Matrix(b, new PointF[] { r.Location, new PointF(r.Right, r.Top), new PointF(r.Left, r.Bottom) }))
						p.Transform(m);

				using (Brush brush = this.CreateBrush(r))
					if (brush != null)
						g.FillPath(brush, p);
			}
		}

		// Gradient brushes need a non-empty rectangle; the 1-pixel margin also hides edge seams.
		internal static RectangleF Inflated(RectangleF r)
		{
			return RectangleF.Inflate(r, 1, 1);
		}
	}

	public class BrushElementCollection : GaugeObjectCollection<BrushElement>
	{
		public BrushElementCollection() : base(null)
		{
		}
	}

	// Outline of a shape: a pen of Thickness pixels painted with the first brush element.
	public class StrokeElement : GaugeAppearanceObject
	{
		private double _Thickness = 1;

		public StrokeElement() : this(null)
		{
		}

		public StrokeElement(IGaugeComponent gaugeComponent) : base(gaugeComponent)
		{
		}

		public double Thickness
		{
			get { return this._Thickness; }
			set { this._Thickness = value; this.Invalidate(); }
		}

		public BrushElementCollection BrushElements { get; private set; } = new BrushElementCollection();

		public StrokeElement Clone()
		{
			StrokeElement c = new StrokeElement();
			c._Thickness = this._Thickness;
			c.BrushElements = (BrushElementCollection)this.BrushElements.Clone();
			c.SetComponent(this.GaugeComponent);
			return c;
		}

		protected internal override void SetComponent(IGaugeComponent gaugeComponent)
		{
			base.SetComponent(gaugeComponent);
			this.BrushElements.SetComponent(gaugeComponent);
		}

		internal override bool ShouldSerialize()
		{
			return base.ShouldSerialize() || this._Thickness != 1 || this.BrushElements.ShouldSerialize();
		}

		// Outlines path; nothing without a brush or with a zero thickness.
		internal void Draw(Graphics g, GraphicsPath path)
		{
			if (this._Thickness <= 0 || this.BrushElements.Count == 0 || this.BrushElements[0] == null)
				return;

			using (Brush brush = this.BrushElements[0].CreateBrush(path.GetBounds()))
				if (brush != null)
					using (Pen pen = new Pen(brush, (float)this._Thickness))
						g.DrawPath(pen, path);
		}
	}

	public class SolidFillBrushElement : BrushElement
	{
		public Color Color { get; set; } = Color.Black;

		public Rectangle RelativeBounds
		{
			get { return this.relativeBounds; }
			set { this.relativeBounds = value; }
		}

		public Measure RelativeBoundsMeasure
		{
			get { return this.relativeBoundsMeasure; }
			set { this.relativeBoundsMeasure = value; }
		}

		internal override Brush CreateBrush(RectangleF bounds)
		{
			return new SolidBrush(this.Color);
		}

		protected internal override GaugeCollectionObject OnClone()
		{
			return (GaugeCollectionObject)this.MemberwiseClone();
		}
	}

	public class SimpleGradientBrushElement : BrushElement
	{
		public Color StartColor { get; set; } = Color.White;
		public Color EndColor { get; set; } = Color.Black;
		public Gradient GradientStyle { get; set; } = Gradient.Vertical;

		internal override Brush CreateBrush(RectangleF bounds)
		{
			LinearGradientMode mode = this.GradientStyle == Gradient.Horizontal ? LinearGradientMode.Horizontal
				: this.GradientStyle == Gradient.DiagonalRight ? LinearGradientMode.ForwardDiagonal
				: LinearGradientMode.Vertical;
			LinearGradientBrush brush = new LinearGradientBrush(Inflated(bounds), this.StartColor, this.EndColor, mode);
			if (this.GradientStyle == Gradient.VerticalCenter)
				brush.SetBlendTriangularShape(0.5f);
			return brush;
		}

		protected internal override GaugeCollectionObject OnClone()
		{
			return (GaugeCollectionObject)this.MemberwiseClone();
		}
	}

	// Hatched lines in StartColor over EndColor.
	public class TextureBrushElement : BrushElement
	{
		public Color StartColor { get; set; } = Color.Black;
		public Color EndColor { get; set; } = Color.White;
		public Texture Texture { get; set; }

		internal override Brush CreateBrush(RectangleF bounds)
		{
			return new HatchBrush(this.Texture == Texture.VerticalLines2 ? HatchStyle.NarrowVertical : HatchStyle.Vertical, this.StartColor, this.EndColor);
		}

		protected internal override GaugeCollectionObject OnClone()
		{
			return (GaugeCollectionObject)this.MemberwiseClone();
		}
	}

	// Elliptical gradient from CenterColor (at CenterPoint, in percent of the area) to SurroundColor.
	public class RadialGradientBrushElement : BrushElement
	{
		public Color CenterColor { get; set; } = Color.White;
		public Color SurroundColor { get; set; } = Color.Black;
		public PointF CenterPoint { get; set; } = new PointF(50, 50);
		public PointF FocusScales { get; set; }

		internal static PathGradientBrush Radial(RectangleF bounds, PointF centerPoint, PointF focusScales)
		{
			using (GraphicsPath ellipse = new GraphicsPath())
			{
				ellipse.AddEllipse(bounds);
				PathGradientBrush brush = new PathGradientBrush(ellipse);
				brush.CenterPoint = new PointF(bounds.X + bounds.Width * centerPoint.X / 100f, bounds.Y + bounds.Height * centerPoint.Y / 100f);
				brush.FocusScales = focusScales;
				return brush;
			}
		}

		internal override Brush CreateBrush(RectangleF bounds)
		{
			PathGradientBrush brush = Radial(bounds, this.CenterPoint, this.FocusScales);
			brush.CenterColor = this.CenterColor;
			brush.SurroundColors = new Color[] { this.SurroundColor };
			return brush;
		}

		protected internal override GaugeCollectionObject OnClone()
		{
			return (GaugeCollectionObject)this.MemberwiseClone();
		}
	}

	// Elliptical gradient through ColorStops: stop 0 at the edge, stop 1 at the centre.
	public class MultiStopRadialGradientBrushElement : BrushElement
	{
		public PointF CenterPoint { get; set; } = new PointF(50, 50);
		public PointF FocusScales { get; set; }
		public ColorStopCollection ColorStops { get; private set; } = new ColorStopCollection();

		public Rectangle RelativeBounds
		{
			get { return this.relativeBounds; }
			set { this.relativeBounds = value; }
		}

		public Measure RelativeBoundsMeasure
		{
			get { return this.relativeBoundsMeasure; }
			set { this.relativeBoundsMeasure = value; }
		}

		internal override Brush CreateBrush(RectangleF bounds)
		{
			ColorBlend blend = this.ColorStops.ToBlend();
			if (blend == null)
				return null;

			PathGradientBrush brush = RadialGradientBrushElement.Radial(bounds, this.CenterPoint, this.FocusScales);
			brush.InterpolationColors = blend;
			return brush;
		}

		protected internal override GaugeCollectionObject OnClone()
		{
			MultiStopRadialGradientBrushElement c = (MultiStopRadialGradientBrushElement)this.MemberwiseClone();
			c.ColorStops = (ColorStopCollection)this.ColorStops.Clone();
			return c;
		}
	}

	// Linear gradient through ColorStops along Angle degrees.
	public class MultiStopLinearGradientBrushElement : BrushElement
	{
		public float Angle { get; set; }
		public ColorStopCollection ColorStops { get; private set; } = new ColorStopCollection();

		internal override Brush CreateBrush(RectangleF bounds)
		{
			ColorBlend blend = this.ColorStops.ToBlend();
			if (blend == null)
				return null;

			LinearGradientBrush brush = new LinearGradientBrush(Inflated(bounds), Color.Black, Color.White, this.Angle);
			brush.InterpolationColors = blend;
			return brush;
		}

		protected internal override GaugeCollectionObject OnClone()
		{
			MultiStopLinearGradientBrushElement c = (MultiStopLinearGradientBrushElement)this.MemberwiseClone();
			c.ColorStops = (ColorStopCollection)this.ColorStops.Clone();
			return c;
		}
	}

	// Several brushes painted over each other in order.
	public class BrushElementGroup : BrushElement
	{
		public BrushElementCollection BrushElements { get; private set; } = new BrushElementCollection();

		internal override Brush CreateBrush(RectangleF bounds)
		{
			return this.BrushElements.Count > 0 && this.BrushElements[0] != null ? this.BrushElements[0].CreateBrush(bounds) : null;
		}

		internal override void Fill(Graphics g, GraphicsPath path)
		{
			foreach (BrushElement b in this.BrushElements)
				if (b != null)
					b.Fill(g, path);
		}

		protected internal override void SetComponent(IGaugeComponent gaugeComponent)
		{
			base.SetComponent(gaugeComponent);
			this.BrushElements.SetComponent(gaugeComponent);
		}

		protected internal override GaugeCollectionObject OnClone()
		{
			BrushElementGroup c = (BrushElementGroup)this.MemberwiseClone();
			c.BrushElements = (BrushElementCollection)this.BrushElements.Clone();
			return c;
		}
	}

	// A colour at a position (0..1) of a multi-stop gradient.
	public class ColorStop : GaugeCollectionObject
	{
		public ColorStop() : base(null)
		{
		}

		public Color Color { get; set; } = Color.White;
		public float Stop { get; set; }

		protected internal override GaugeCollectionObject OnClone()
		{
			return (GaugeCollectionObject)this.MemberwiseClone();
		}
	}

	public class ColorStopCollection : GaugeObjectCollection<ColorStop>
	{
		public ColorStopCollection() : base(null)
		{
		}

		// The stops sorted, with the first and last repeated at 0 and 1 as GDI+ needs; null when
		// there are none.
		internal ColorBlend ToBlend()
		{
			List<ColorStop> stops = new List<ColorStop>();
			foreach (ColorStop s in this)
				if (s != null)
					stops.Add(s);
			if (stops.Count == 0)
				return null;

			stops.Sort((a, b) => a.Stop.CompareTo(b.Stop));
			stops.Insert(0, new ColorStop { Color = stops[0].Color, Stop = 0 });
			stops.Add(new ColorStop { Color = stops[stops.Count - 1].Color, Stop = 1 });
			return new ColorBlend
			{
				Colors = stops.ConvertAll(s => s.Color).ToArray(),
				Positions = stops.ConvertAll(s => Math.Max(0, Math.Min(1, s.Stop))).ToArray()
			};
		}
	}
}
