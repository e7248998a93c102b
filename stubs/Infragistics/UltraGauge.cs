// Stand-in for the gauge library's UltraGauge control (can't be had here): holds radial gauges
// and annotations and paints them with GDI+ - dial, over-dial, tick marks, labels and needles,
// then each visible annotation's Box, Ellipse and Text primitives.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Drawing.Text;
using System.Windows.Forms;
using Infragistics.UltraGauge.Resources;
using EllipsePrimitive = Infragistics.UltraGauge.Resources.Ellipse;
using TextPrimitive = Infragistics.UltraGauge.Resources.Text;

namespace Infragistics.Win.UltraWinGauge
{
	public class UltraGauge : Control, IGaugeComponent
	{
		private static readonly StringFormat Centered = new StringFormat(StringFormatFlags.NoWrap | StringFormatFlags.NoClip)
		{
			Alignment = StringAlignment.Center,
			LineAlignment = StringAlignment.Center
		};

		public UltraGauge()
		{
			this.SetStyle(ControlStyles.SupportsTransparentBackColor | ControlStyles.UserPaint | ControlStyles.AllPaintingInWmPaint
				| ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw, true);
			this.Annotations = new GaugeAnnotationCollection(this);
			this.Gauges = new GaugeCollection(this);
		}

		[DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
		public GaugeAnnotationCollection Annotations { get; }

		[DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
		public GaugeCollection Gauges { get; }

		protected override void OnPaint(PaintEventArgs e)
		{
			base.OnPaint(e);
			Graphics g = e.Graphics;
			g.SmoothingMode = SmoothingMode.AntiAlias;
			g.TextRenderingHint = TextRenderingHint.AntiAliasGridFit;

			foreach (RadialGauge gauge in this.Gauges)
				if (gauge != null)
					this.PaintGauge(g, gauge);

			PrimitiveCollection scene = new PrimitiveCollection();
			foreach (GaugeAnnotation annotation in this.Annotations)
				if (annotation != null && annotation.Visible)
					annotation.Render(scene, this.ClientRectangle);

			foreach (Primitive primitive in scene)
				this.PaintPrimitive(g, primitive);
		}

		private void PaintGauge(Graphics g, RadialGauge gauge)
		{
			Rectangle client = this.ClientRectangle;
			float radius = Math.Min(client.Width, client.Height) / 2f;
			if (radius < 1)
				return;

			using (GraphicsPath dial = new GraphicsPath())
			{
				dial.AddEllipse(client.X + client.Width / 2f - radius, client.Y + client.Height / 2f - radius, 2 * radius, 2 * radius);
				Fill(g, gauge.Dial.BrushElements, dial);
				Fill(g, gauge.OverDial.BrushElements, dial);
			}

			GraphicsState state = g.Save();
			g.TranslateTransform(client.X + client.Width / 2f, client.Y + client.Height / 2f);
			foreach (RadialGaugeScale scale in gauge.Scales)
			{
				if (scale == null)
					continue;

				this.PaintTickmarks(g, scale, scale.MinorTickmarks, radius);
				this.PaintTickmarks(g, scale, scale.MajorTickmarks, radius);
				this.PaintLabels(g, scale, radius);
				foreach (RadialGaugeNeedle needle in scale.Markers)
					if (needle != null)
						this.PaintNeedle(g, scale, needle, radius);
			}
			g.Restore(state);
		}

		// The axis values from StartValue to EndValue, every frequency units.
		private static IEnumerable<double> Values(RadialGaugeScale scale, double frequency)
		{
			NumericAxis axis = scale.Axis;
			if (frequency <= 0)
				yield break;

			int count = (int)Math.Floor((axis.EndValue - axis.StartValue) / frequency + 1e-9);
			for (int i = 0; i <= count; i++)
				yield return axis.StartValue + i * frequency;
		}

		private void PaintTickmarks(Graphics g, RadialGaugeScale scale, RadialGaugeTickmarks ticks, float radius)
		{
			float start = (float)(ticks.StartExtent / 100 * radius), end = (float)(ticks.EndExtent / 100 * radius);
			float startHalf = (float)ticks.StartWidth / 2, endHalf = (float)ticks.EndWidth / 2;
			foreach (double value in Values(scale, ticks.Frequency))
				using (GraphicsPath path = new GraphicsPath())
				{
					path.AddPolygon(new PointF[] { new PointF(start, -startHalf), new PointF(end, -endHalf), new PointF(end, endHalf), new PointF(start, startHalf) });
					PaintShape(g, scale.AngleOf(value), path, ticks.BrushElements, ticks.StrokeElement);
				}
		}

		private void PaintLabels(Graphics g, RadialGaugeScale scale, float radius)
		{
			RadialGaugeScaleLabels labels = scale.Labels;
			Font font = labels.Font ?? TextPrimitive.FONT_DEFAULT;
			float extent = (float)(labels.Extent / 100 * radius);
			foreach (double value in Values(scale, labels.Frequency))
			{
				string text = LabelFormatter.ReplaceKeywords(this, value, labels.FormatString);
				if (string.IsNullOrEmpty(text))
					continue;

				double angle = scale.AngleOf(value) * Math.PI / 180;
				SizeF size = g.MeasureString(text, font);
				RectangleF bounds = new RectangleF((float)(extent * Math.Cos(angle)) - size.Width / 2, (float)(extent * Math.Sin(angle)) - size.Height / 2, size.Width, size.Height);
				this.DrawText(g, text, font, labels.BrushElements.Count > 0 ? labels.BrushElements[0] : null, bounds);
			}
		}

		private void PaintNeedle(Graphics g, RadialGaugeScale scale, RadialGaugeNeedle needle, float radius)
		{
			float widthScale = needle.WidthMeasure == Measure.Percent ? radius / 100 : 1;
			float start = (float)(needle.StartExtent / 100 * radius), mid = (float)(needle.MidExtent / 100 * radius), end = (float)(needle.EndExtent / 100 * radius);
			float startHalf = (float)needle.StartWidth * widthScale / 2, midHalf = (float)needle.MidWidth * widthScale / 2, endHalf = (float)needle.EndWidth * widthScale / 2;
			using (GraphicsPath path = new GraphicsPath())
			{
				path.AddPolygon(new PointF[]
				{
					new PointF(start, -startHalf), new PointF(mid, -midHalf), new PointF(end, -endHalf),
					new PointF(end, endHalf), new PointF(mid, midHalf), new PointF(start, startHalf)
				});
				PaintShape(g, scale.AngleOf(needle.Value), path, needle.BrushElements, needle.StrokeElement);
			}

			RadialGaugeNeedleAnchor anchor = needle.Anchor;
			float anchorRadius = (float)(anchor.RadiusMeasure == Measure.Percent ? RadialGaugeNeedleAnchor.Radius / 100 * radius : RadialGaugeNeedleAnchor.Radius);
			using (GraphicsPath path = new GraphicsPath())
			{
				path.AddEllipse(-anchorRadius, -anchorRadius, 2 * anchorRadius, 2 * anchorRadius);
				PaintShape(g, 0, path, anchor.BrushElements, anchor.StrokeElement);
			}
		}

		// Fills and outlines path rotated by angle degrees about the current origin.
		private static void PaintShape(Graphics g, double angle, GraphicsPath path, BrushElementCollection brushes, StrokeElement stroke)
		{
			GraphicsState state = g.Save();
			g.RotateTransform((float)angle);
			Fill(g, brushes, path);
			if (stroke != null)
				stroke.Draw(g, path);
			g.Restore(state);
		}

		private static void Fill(Graphics g, BrushElementCollection brushes, GraphicsPath path)
		{
			foreach (BrushElement brush in brushes)
				if (brush != null)
					brush.Fill(g, path);
		}

		private void PaintPrimitive(Graphics g, Primitive primitive)
		{
			Rectangle b = primitive.Bounds;
			if (b.Width <= 0 || b.Height <= 0)
				return;

			TextPrimitive text = primitive as TextPrimitive;
			if (text != null)
			{
				GraphicsState state = g.Save();
				g.TranslateTransform(b.X + b.Width / 2f, b.Y + b.Height / 2f);
				g.RotateTransform((float)text.RotationAngle);
				this.DrawText(g, text.TextString, text.Font ?? TextPrimitive.FONT_DEFAULT, text.BrushElement, new RectangleF(-b.Width / 2f, -b.Height / 2f, b.Width, b.Height));
				g.Restore(state);
				return;
			}

			using (GraphicsPath path = new GraphicsPath())
			{
				StrokeElement stroke;
				Box box = primitive as Box;
				if (box != null)
				{
					// Corner radius: CornerExtent percent of half the shorter side.
					float d = (float)(box.CornerExtent / 100 * Math.Min(b.Width, b.Height));
					if (d > 0)
					{
						path.AddArc(b.X, b.Y, d, d, 180, 90);
						path.AddArc(b.Right - d, b.Y, d, d, 270, 90);
						path.AddArc(b.Right - d, b.Bottom - d, d, d, 0, 90);
						path.AddArc(b.X, b.Bottom - d, d, d, 90, 90);
						path.CloseFigure();
					}
					else
						path.AddRectangle(b);
					stroke = box.StrokeElement;
				}
				else if (primitive is EllipsePrimitive)
				{
					path.AddEllipse(b);
					stroke = ((EllipsePrimitive)primitive).StrokeElement;
				}
				else
					return;

				if (primitive.BrushElement != null)
					primitive.BrushElement.Fill(g, path);
				if (stroke != null)
					stroke.Draw(g, path);
			}
		}

		// Text centred in bounds, painted with brushElement or else ForeColor.
		private void DrawText(Graphics g, string text, Font font, BrushElement brushElement, RectangleF bounds)
		{
			if (string.IsNullOrEmpty(text))
				return;

			using (Brush brush = (brushElement != null ? brushElement.CreateBrush(bounds) : null) ?? new SolidBrush(this.ForeColor))
				g.DrawString(text, font, brush, bounds, Centered);
		}
	}
}
