// Stand-in for DataDynamics.ActiveReports.Document (can't be had here): the pages a report run
// produces, each a list of placed texts in inches, drawn on any Graphics (screen or printer).
using System.Collections.Generic;
using System.Drawing;

namespace DataDynamics.ActiveReports.Document
{
	public enum PageOrientation
	{
		Default,
		Portrait,
		Landscape
	}

	public class PageItem
	{
		public string Text;
		public RectangleF Bounds;
		public Font Font;
		public StringAlignment Alignment;
		internal ReportInfo Info;
	}

	public class Page
	{
		public readonly List<PageItem> Items = new List<PageItem>();
		public SizeF Size;

		/// <summary>
		/// Draws the page's texts in pixels, at the given number of pixels per inch.
		/// </summary>
		internal void Draw(Graphics g, float pixelsPerInch)
		{
			g.PageUnit = GraphicsUnit.Pixel;
			foreach (PageItem item in this.Items)
				using (StringFormat format = new StringFormat { Alignment = item.Alignment })
				using (Font font = new Font(item.Font.FontFamily, item.Font.SizeInPoints * pixelsPerInch / 72f, item.Font.Style, GraphicsUnit.Pixel))
				{
					RectangleF r = item.Bounds;
					g.DrawString(item.Text, font, Brushes.Black, new RectangleF(r.X * pixelsPerInch, r.Y * pixelsPerInch, r.Width * pixelsPerInch, r.Height * pixelsPerInch), format);
				}
		}
	}

	public class Document
	{
		private readonly List<Page> _Pages = new List<Page>();

		public List<Page> Pages { get { return this._Pages; } }
	}
}
