// Stand-in for the gauge library's radial gauge model (can't be had here): gauge, dial, scale,
// axis, tick marks, labels and needle as the designer code builds them. Extents are percentages
// of the gauge's radius; angles are degrees, 0 = 3 o'clock, clockwise. UltraGauge paints them.
using System;
using System.Drawing;

namespace Infragistics.UltraGauge.Resources
{
	public enum RadialLabelOrientation
	{
		// Upright text centred on its point of the scale.
		CenterHorizontal
	}

	// An appearance painted with a list of brushes (dial, over-dial, labels, tick marks, anchor).
	public class BrushedAppearance : GaugeAppearanceObject
	{
		public BrushedAppearance() : base(null)
		{
		}

		public BrushElementCollection BrushElements { get; } = new BrushElementCollection();

		protected internal override void SetComponent(IGaugeComponent gaugeComponent)
		{
			base.SetComponent(gaugeComponent);
			this.BrushElements.SetComponent(gaugeComponent);
		}
	}

	// Axis values written every Frequency units at Extent percent of the radius.
	public class RadialGaugeScaleLabels : BrushedAppearance
	{
		public double Extent { get; set; } = 80;
		public Font Font { get; set; } = Text.FONT_DEFAULT;
		public string FormatString { get; set; } = "<DATA_VALUE:0>";
		public double Frequency { get; set; } = 10;
		public RadialLabelOrientation Orientation { get; set; }
	}

	// Tick marks every Frequency units: trapezoids from StartExtent (StartWidth pixels wide) to
	// EndExtent (EndWidth pixels wide).
	public class RadialGaugeTickmarks : BrushedAppearance
	{
		public double StartExtent { get; set; } = 80;
		public double EndExtent { get; set; } = 90;
		public double StartWidth { get; set; } = 1;
		public double EndWidth { get; set; } = 1;
		public double Frequency { get; set; } = 10;
		public StrokeElement StrokeElement { get; } = new StrokeElement();

		protected internal override void SetComponent(IGaugeComponent gaugeComponent)
		{
			base.SetComponent(gaugeComponent);
			this.StrokeElement.SetComponent(gaugeComponent);
		}
	}

	// The cap over the needle's pivot, Radius in RadiusMeasure units.
	public class RadialGaugeNeedleAnchor : BrushedAppearance
	{
		internal const double Radius = 10;

		public Measure RadiusMeasure { get; set; }
		public StrokeElement StrokeElement { get; } = new StrokeElement();

		protected internal override void SetComponent(IGaugeComponent gaugeComponent)
		{
			base.SetComponent(gaugeComponent);
			this.StrokeElement.SetComponent(gaugeComponent);
		}
	}

	public class NumericAxis : GaugeCollectionObject
	{
		public NumericAxis() : base(null)
		{
		}

		public double StartValue { get; set; }
		public double EndValue { get; set; } = 100;

		protected internal override GaugeCollectionObject OnClone()
		{
			return (GaugeCollectionObject)this.MemberwiseClone();
		}
	}

	// A needle pointing at Value: a polygon through the start, mid and end extents with the
	// matching widths (pixels, or percent of the radius when WidthMeasure is Percent).
	public class RadialGaugeNeedle : GaugeCollectionObject
	{
		private double _Value;

		public RadialGaugeNeedle() : base(null)
		{
		}

		// The axis value pointed at; setting it repaints the gauge.
		public double Value
		{
			get { return this._Value; }
			set { this._Value = value; this.Invalidate(); }
		}

		public RadialGaugeNeedleAnchor Anchor { get; } = new RadialGaugeNeedleAnchor();
		public BrushElementCollection BrushElements { get; } = new BrushElementCollection();
		public StrokeElement StrokeElement { get; } = new StrokeElement();
		public double StartExtent { get; set; }
		public double MidExtent { get; set; }
		public double EndExtent { get; set; } = 80;
		public double StartWidth { get; set; } = 2;
		public double MidWidth { get; set; } = 2;
		public double EndWidth { get; set; } = 2;
		public Measure WidthMeasure { get; set; }

		protected internal override void SetComponent(IGaugeComponent gaugeComponent)
		{
			base.SetComponent(gaugeComponent);
			this.Anchor.SetComponent(gaugeComponent);
			this.BrushElements.SetComponent(gaugeComponent);
			this.StrokeElement.SetComponent(gaugeComponent);
		}

		protected internal override GaugeCollectionObject OnClone()
		{
			// Shallow: shares the anchor, brushes and stroke with the original.
			return (GaugeCollectionObject)this.MemberwiseClone();
		}
	}

	// A scale sweeping from StartAngle to EndAngle (EndAngle may pass 360), carrying the first
	// axis's StartValue..EndValue.
	public class RadialGaugeScale : GaugeCollectionObject
	{
		public RadialGaugeScale() : base(null)
		{
		}

		public NumericAxisCollection Axes { get; } = new NumericAxisCollection();
		public double StartAngle { get; set; } = 135;
		public double EndAngle { get; set; } = 405;

		// Kept for the designer code; the stand-in draws no scale band.
		public double InnerExtentStart { get; set; }
		public double InnerExtentEnd { get; set; }
		public RadialGaugeScaleLabels Labels { get; } = new RadialGaugeScaleLabels();
		public RadialGaugeTickmarks MajorTickmarks { get; } = new RadialGaugeTickmarks();
		public RadialGaugeTickmarks MinorTickmarks { get; } = new RadialGaugeTickmarks();
		public RadialGaugeMarkerCollection Markers { get; } = new RadialGaugeMarkerCollection();

		// The first axis (a default 0..100 one when there is none).
		internal NumericAxis Axis
		{
			get { return this.Axes.Count > 0 && this.Axes[0] != null ? this.Axes[0] : new NumericAxis(); }
		}

		// The angle of value on the axis, clamped to the sweep.
		internal double AngleOf(double value)
		{
			NumericAxis axis = this.Axis;
			double span = axis.EndValue - axis.StartValue;
			double t = span == 0 ? 0 : Math.Max(0, Math.Min(1, (value - axis.StartValue) / span));
			return this.StartAngle + t * (this.EndAngle - this.StartAngle);
		}

		protected internal override void SetComponent(IGaugeComponent gaugeComponent)
		{
			base.SetComponent(gaugeComponent);
			this.Axes.SetComponent(gaugeComponent);
			this.Labels.SetComponent(gaugeComponent);
			this.MajorTickmarks.SetComponent(gaugeComponent);
			this.MinorTickmarks.SetComponent(gaugeComponent);
			this.Markers.SetComponent(gaugeComponent);
		}

		protected internal override GaugeCollectionObject OnClone()
		{
			// Shallow: shares axes, labels, tick marks and markers with the original.
			return (GaugeCollectionObject)this.MemberwiseClone();
		}
	}

	// A round gauge filling the control: Dial under the scales, OverDial over the dial.
	public class RadialGauge : GaugeCollectionObject
	{
		public RadialGauge() : base(null)
		{
		}

		public BrushedAppearance Dial { get; } = new BrushedAppearance();
		public BrushedAppearance OverDial { get; } = new BrushedAppearance();
		public RadialGaugeScaleCollection Scales { get; } = new RadialGaugeScaleCollection();

		protected internal override void SetComponent(IGaugeComponent gaugeComponent)
		{
			base.SetComponent(gaugeComponent);
			this.Dial.SetComponent(gaugeComponent);
			this.OverDial.SetComponent(gaugeComponent);
			this.Scales.SetComponent(gaugeComponent);
		}

		protected internal override GaugeCollectionObject OnClone()
		{
			// Shallow: shares dial and scales with the original.
			return (GaugeCollectionObject)this.MemberwiseClone();
		}
	}

	public class NumericAxisCollection : GaugeObjectCollection<NumericAxis>
	{
		public NumericAxisCollection() : base(null)
		{
		}
	}

	public class RadialGaugeMarkerCollection : GaugeObjectCollection<RadialGaugeNeedle>
	{
		public RadialGaugeMarkerCollection() : base(null)
		{
		}
	}

	public class RadialGaugeScaleCollection : GaugeObjectCollection<RadialGaugeScale>
	{
		public RadialGaugeScaleCollection() : base(null)
		{
		}
	}

	public class GaugeCollection : GaugeObjectCollection<RadialGauge>
	{
		public GaugeCollection() : this(null)
		{
		}

		protected internal GaugeCollection(IGaugeComponent gaugeComponent) : base(gaugeComponent)
		{
		}
	}
}
