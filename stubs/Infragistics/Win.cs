// Stand-in for Infragistics.Win (can't be had here): the appearance object the program's designers
// set on group boxes, tab controls and calendar days, its enums, and the empty base types that 004's
// month-view fragment names.
using System;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;

namespace Infragistics.Win
{
	public enum GradientStyle
	{
		Default,
		None,
		Vertical,
		Horizontal
	}

	public enum GradientAlignment
	{
		Default,
		Element
	}

	public enum DefaultableBoolean
	{
		Default,
		True,
		False
	}

	public enum UIElementBorderStyle
	{
		Default
	}

	public class FontData
	{
		private DefaultableBoolean _Bold;
		internal event EventHandler Changed;

		public DefaultableBoolean Bold
		{
			get { return this._Bold; }
			set { this._Bold = value; if (this.Changed != null) this.Changed(this, EventArgs.Empty); }
		}
	}

	public class Appearance
	{
		private Color _BackColor = Color.Empty;
		private Color _BackColor2 = Color.Empty;
		private Color _ForeColor = Color.Empty;
		private GradientStyle _BackGradientStyle;
		private GradientAlignment _BackGradientAlignment;
		private readonly FontData _FontData = new FontData();

		/// <summary>
		/// Raised when a property changes, so the control that shows this appearance repaints.
		/// </summary>
		internal event EventHandler Changed;

		public Appearance()
		{
			this._FontData.Changed += delegate { this.OnChanged(); };
		}

		public Color BackColor { get { return this._BackColor; } set { this._BackColor = value; this.OnChanged(); } }
		public Color BackColor2 { get { return this._BackColor2; } set { this._BackColor2 = value; this.OnChanged(); } }
		public Color ForeColor { get { return this._ForeColor; } set { this._ForeColor = value; this.OnChanged(); } }
		public GradientStyle BackGradientStyle { get { return this._BackGradientStyle; } set { this._BackGradientStyle = value; this.OnChanged(); } }
		public GradientAlignment BackGradientAlignment { get { return this._BackGradientAlignment; } set { this._BackGradientAlignment = value; this.OnChanged(); } }
		public FontData FontData { get { return this._FontData; } }

		private void OnChanged()
		{
			if (this.Changed != null)
				this.Changed(this, EventArgs.Empty);
		}

		/// <summary>
		/// Fills the rectangle with the back colour, or with the gradient to BackColor2.
		/// </summary>
		internal void PaintBackground(Graphics g, Rectangle rect)
		{
			if (this._BackColor.IsEmpty || rect.Width <= 0 || rect.Height <= 0)
				return;

			bool gradient = !this._BackColor2.IsEmpty && (this._BackGradientStyle == GradientStyle.Vertical || this._BackGradientStyle == GradientStyle.Horizontal);
			if (!gradient)
			{
				using (Brush brush = new SolidBrush(this._BackColor))
					g.FillRectangle(brush, rect);
				return;
			}

			LinearGradientMode mode = this._BackGradientStyle == GradientStyle.Vertical ? LinearGradientMode.Vertical : LinearGradientMode.Horizontal;
			using (Brush brush = new LinearGradientBrush(rect, this._BackColor, this._BackColor2, mode))
				g.FillRectangle(brush, rect);
		}
	}

	public class UIElement
	{
		public Control Control;
	}

	public class UIElementAccessibleObject : AccessibleObject
	{
		protected UIElement ownerUIElement;

		public UIElementAccessibleObject()
		{
		}
	}

	public interface IEmbeddableEditorOwner
	{
	}
}

namespace Infragistics.Win.Layout
{
	public interface ISelectionManager
	{
	}
}

namespace Infragistics.Win.UltraWinSchedule.Design
{
	public interface ISilentTextBoxOwner
	{
	}
}
