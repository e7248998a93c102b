// Stand-in for Infragistics.Win.Misc.UltraGroupBox and Infragistics.Win.Printing.UltraPrintDocument
// (can't be had here): a captioned container that paints its Appearance (back colour and
// gradient) and a border; Enabled reaches its children as in any WinForms container.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;

namespace Infragistics.Win.Misc
{
	public enum GroupBoxBorderStyle
	{
		Default,
		Rectangular3D,
		RectangularSolid,
		ButtonControl,
		RoundedSolid,
		RectangularRaisedBold,
		Solid
	}

	public class UltraGroupBox : Panel, ISupportInitialize
	{
		private Appearance _Appearance;
		private Appearance _HeaderAppearance;
		private GroupBoxBorderStyle _BorderStyle;

		public UltraGroupBox()
		{
			this.SetStyle(ControlStyles.ResizeRedraw | ControlStyles.OptimizedDoubleBuffer, true);
		}

		public Appearance Appearance
		{
			get
			{
				if (this._Appearance == null)
					this.Appearance = new Appearance();
				return this._Appearance;
			}
			set { this._Appearance = this.Watch(this._Appearance, value); }
		}

		public Appearance HeaderAppearance
		{
			get
			{
				if (this._HeaderAppearance == null)
					this.HeaderAppearance = new Appearance();
				return this._HeaderAppearance;
			}
			set { this._HeaderAppearance = this.Watch(this._HeaderAppearance, value); }
		}

		public new GroupBoxBorderStyle BorderStyle
		{
			get { return this._BorderStyle; }
			set { this._BorderStyle = value; this.Invalidate(); }
		}

		[Browsable(true)]
		public override string Text
		{
			get { return base.Text; }
			set { base.Text = value; this.Invalidate(); }
		}

		private Appearance Watch(Appearance old, Appearance value)
		{
			if (old != null)
				old.Changed -= this.AppearanceChanged;
			if (value != null)
				value.Changed += this.AppearanceChanged;
			this.Invalidate();
			return value;
		}

		private void AppearanceChanged(object sender, EventArgs e)
		{
			this.Invalidate();
		}

		protected override void OnPaintBackground(PaintEventArgs e)
		{
			base.OnPaintBackground(e);
			if (this._Appearance != null)
				this._Appearance.PaintBackground(e.Graphics, this.ClientRectangle);
		}

		protected override void OnPaint(PaintEventArgs e)
		{
			base.OnPaint(e);
			Rectangle frame = this.ClientRectangle;
			frame.Width -= 1;
			frame.Height -= 1;
			Size caption = Size.Empty;
			if (!string.IsNullOrEmpty(this.Text))
			{
				caption = TextRenderer.MeasureText(e.Graphics, this.Text, this.Font);
				frame.Y += caption.Height / 2;
				frame.Height -= caption.Height / 2;
			}

			if (frame.Width > 0 && frame.Height > 0)
			{
				switch (this._BorderStyle)
				{
					case GroupBoxBorderStyle.RoundedSolid:
						e.Graphics.SmoothingMode = SmoothingMode.AntiAlias;
						using (GraphicsPath path = RoundedRectangle(frame, 8))
						using (Pen pen = new Pen(SystemColors.ControlDark))
							e.Graphics.DrawPath(pen, path);
						break;
					case GroupBoxBorderStyle.ButtonControl:
					case GroupBoxBorderStyle.RectangularRaisedBold:
						ControlPaint.DrawBorder3D(e.Graphics, this.ClientRectangle, Border3DStyle.Raised);
						break;
					default:
						e.Graphics.DrawRectangle(SystemPens.ControlDark, frame);
						break;
				}
			}

			if (caption.Width > 0)
			{
				Color fore = this._HeaderAppearance != null && !this._HeaderAppearance.ForeColor.IsEmpty ? this._HeaderAppearance.ForeColor : this.ForeColor;
				Rectangle textRect = new Rectangle(8, 0, caption.Width, caption.Height);
				if (this._Appearance != null && !this._Appearance.BackColor.IsEmpty)
					using (Brush brush = new SolidBrush(this._Appearance.BackColor))
						e.Graphics.FillRectangle(brush, textRect);
				TextRenderer.DrawText(e.Graphics, this.Text, this.Font, textRect, this.Enabled ? fore : SystemColors.GrayText);
			}
		}

		private static GraphicsPath RoundedRectangle(Rectangle r, int radius)
		{
			GraphicsPath path = new GraphicsPath();
			int d = Math.Min(radius * 2, Math.Min(r.Width, r.Height));
			path.AddArc(r.Left, r.Top, d, d, 180, 90);
			path.AddArc(r.Right - d, r.Top, d, d, 270, 90);
			path.AddArc(r.Right - d, r.Bottom - d, d, d, 0, 90);
			path.AddArc(r.Left, r.Bottom - d, d, d, 90, 90);
			path.CloseFigure();
			return path;
		}

		void ISupportInitialize.BeginInit()
		{
		}

		void ISupportInitialize.EndInit()
		{
		}
	}
}

namespace Infragistics.Win.Printing
{
	public class UltraPrintDocument : System.Drawing.Printing.PrintDocument
	{
		public UltraPrintDocument()
		{
		}

		public UltraPrintDocument(System.ComponentModel.IContainer container)
		{
			container.Add(this);
		}
	}
}
