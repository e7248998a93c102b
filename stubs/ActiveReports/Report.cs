// Stand-in for DataDynamics.ActiveReports.ActiveReport3 and its sections and controls (can't be had
// here). Run() binds each data row to the detail's text boxes, raises Detail.Format, and lays the
// bands out in inches on pages of the page settings' size: page header and footer on every page,
// detail bands across then down in ColumnCount columns.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Drawing.Printing;
using System.Globalization;
using DataDynamics.ActiveReports.Document;

namespace DDCssLib
{
	public class StyleSheetRule
	{
		public StyleSheetRule(string cssText, string name) : this(cssText, name, null)
		{
		}

		public StyleSheetRule(string cssText, string name, string parentName)
		{
			this.CssText = cssText;
			this.Name = name;
			this.ParentName = parentName;
		}

		internal readonly string CssText, Name, ParentName;
	}
}

namespace DataDynamics.ActiveReports
{
	public enum BorderLineStyle
	{
		None,
		Solid
	}

	public enum ColumnDirection
	{
		DownAcross,
		AcrossDown
	}

	public class Border
	{
		public Color TopColor { get; set; }
		public Color LeftColor { get; set; }
		public Color RightColor { get; set; }
		public Color BottomColor { get; set; }
		public BorderLineStyle TopStyle { get; set; }
		public BorderLineStyle LeftStyle { get; set; }
		public BorderLineStyle RightStyle { get; set; }
		public BorderLineStyle BottomStyle { get; set; }
	}

	public abstract class ARControl : ISupportInitialize
	{
		private readonly Border _Border = new Border();

		public string Name { get; set; }
		public float Left { get; set; }
		public float Top { get; set; }
		public float Width { get; set; }
		public float Height { get; set; }
		public string Style { get; set; }
		public object Tag { get; set; }
		public Border Border { get { return this._Border; } }

		/// <summary>
		/// The text this control shows when its band is laid out.
		/// </summary>
		internal abstract string Render();

		internal virtual bool CanGrowHeight { get { return false; } }

		void ISupportInitialize.BeginInit()
		{
		}

		void ISupportInitialize.EndInit()
		{
		}
	}

	public class TextBox : ARControl
	{
		private bool _CanGrow = true;

		public bool CanGrow { get { return this._CanGrow; } set { this._CanGrow = value; } }
		public string DataField { get; set; }
		public string Text { get; set; }

		internal override bool CanGrowHeight { get { return this._CanGrow; } }

		internal override string Render()
		{
			return this.Text;
		}

		/// <summary>
		/// Takes the row's value of DataField into Text; a missing column or DBNull gives "".
		/// </summary>
		internal void Bind(DataRow row)
		{
			if (string.IsNullOrEmpty(this.DataField) || row == null)
				return;
			object value = row.Table.Columns.Contains(this.DataField) ? row[this.DataField] : null;
			this.Text = value == null || value == DBNull.Value ? "" : Convert.ToString(value, CultureInfo.CurrentCulture);
		}
	}

	public class ReportInfo : ARControl
	{
		public string FormatString { get; set; }

		internal DateTime RunDateTime;
		internal int PageNumber, PageCount;

		/// <summary>
		/// Replaces {PageNumber}, {PageCount} and {RunDateTime:format} in FormatString.
		/// </summary>
		internal override string Render()
		{
			string text = this.FormatString ?? "";
			text = text.Replace("{PageNumber}", this.PageNumber.ToString()).Replace("{PageCount}", this.PageCount.ToString());
			int start = text.IndexOf("{RunDateTime");
			if (start >= 0)
			{
				int end = text.IndexOf('}', start);
				string format = text.Substring(start, end - start).Substring("{RunDateTime".Length).TrimStart(':');
				text = text.Substring(0, start) + this.RunDateTime.ToString(format.Length == 0 ? "G" : format) + text.Substring(end + 1);
			}
			return text;
		}
	}

	public class ControlCollection : List<ARControl>
	{
	}

	public abstract class Section
	{
		private readonly ControlCollection _Controls = new ControlCollection();

		public string Name { get; set; }
		public float Height { get; set; }
		public ControlCollection Controls { get { return this._Controls; } }
	}

	public class PageHeader : Section
	{
	}

	public class PageFooter : Section
	{
	}

	public class Detail : Section
	{
		private int _ColumnCount = 1;

		public int ColumnCount { get { return this._ColumnCount; } set { this._ColumnCount = Math.Max(1, value); } }
		public ColumnDirection ColumnDirection { get; set; }
		public float ColumnSpacing { get; set; }

		public event EventHandler Format;

		internal void OnFormat()
		{
			if (this.Format != null)
				this.Format(this, EventArgs.Empty);
		}
	}

	public class SectionCollection : List<Section>
	{
	}

	public class StyleSheet : List<DDCssLib.StyleSheetRule>
	{
	}

	public class Margins
	{
		public float Top { get; set; }
		public float Bottom { get; set; }
		public float Left { get; set; }
		public float Right { get; set; }

		public Margins()
		{
			this.Top = this.Bottom = this.Left = this.Right = 1f;
		}
	}

	public class PageSettings
	{
		private readonly Margins _Margins = new Margins();

		public PageSettings()
		{
			this.DefaultPaperSize = true;
			this.PaperKind = PaperKind.Letter;
			this.PaperWidth = 8.5f;
			this.PaperHeight = 11f;
		}

		public bool DefaultPaperSize { get; set; }
		public PaperKind PaperKind { get; set; }
		public float PaperWidth { get; set; }
		public float PaperHeight { get; set; }
		public PageOrientation Orientation { get; set; }
		public Margins Margins { get { return this._Margins; } }
	}

	public class ActiveReport3 : Component, ISupportInitialize
	{
		private readonly SectionCollection _Sections = new SectionCollection();
		private readonly StyleSheet _StyleSheet = new StyleSheet();
		private readonly PageSettings _PageSettings = new PageSettings();
		private Document.Document _Document = new Document.Document();

		public object DataSource { get; set; }
		public bool MasterReport { get; set; }
		public float PrintWidth { get; set; }
		public SectionCollection Sections { get { return this._Sections; } }
		public StyleSheet StyleSheet { get { return this._StyleSheet; } }
		public PageSettings PageSettings { get { return this._PageSettings; } }
		public Document.Document Document { get { return this._Document; } }

		/// <summary>
		/// Builds Document's pages from DataSource (a DataTable or DataView; without one the detail
		/// runs once).
		/// </summary>
		public void Run()
		{
			this._Document = new Document.Document();
			PageHeader header = this._Sections.Find(s => s is PageHeader) as PageHeader;
			PageFooter footer = this._Sections.Find(s => s is PageFooter) as PageFooter;
			Detail detail = this._Sections.Find(s => s is Detail) as Detail;
			DateTime runTime = DateTime.Now;

			List<DataRow> rows = new List<DataRow>();
			DataTable table = this.DataSource as DataTable;
			DataView view = this.DataSource as DataView;
			if (table != null)
				foreach (DataRow row in table.Rows)
					rows.Add(row);
			else if (view != null)
				foreach (DataRowView row in view)
					rows.Add(row.Row);
			else
				rows.Add(null);

			Margins m = this._PageSettings.Margins;
			SizeF paper = new SizeF(this._PageSettings.PaperWidth, this._PageSettings.PaperHeight);
			float bodyTop = m.Top + (header == null ? 0 : header.Height);
			float bodyBottom = paper.Height - m.Bottom - (footer == null ? 0 : footer.Height);
			int columns = detail == null ? 1 : detail.ColumnCount;
			float columnWidth = detail == null ? 0 : (this.PrintWidth - detail.ColumnSpacing * (columns - 1)) / columns;

			using (Bitmap bitmap = new Bitmap(1, 1))
			using (Graphics measure = Graphics.FromImage(bitmap))
			{
				Page page = null;
				float y = 0, rowHeight = 0;
				int column = columns;
				foreach (DataRow row in rows)
				{
					if (detail == null)
						break;
					foreach (ARControl control in detail.Controls)
						if (control is TextBox)
							((TextBox)control).Bind(row);
					detail.OnFormat();

					if (column >= columns)
					{
						column = 0;
						y += rowHeight;
						rowHeight = 0;
					}
					float height = this.BandHeight(measure, detail);
					if (page == null || (y + height > bodyBottom && y > bodyTop))
					{
						page = this.NewPage(measure, paper, header, footer, bodyBottom);
						y = bodyTop;
						column = 0;
					}
					this.Place(measure, page, detail, m.Left + column * (columnWidth + detail.ColumnSpacing), y);
					rowHeight = Math.Max(rowHeight, height);
					column++;
				}
				if (page == null)
					this.NewPage(measure, paper, header, footer, bodyBottom);
			}

			// Page numbers are known only now: fill in the ReportInfo texts.
			int count = this._Document.Pages.Count;
			for (int i = 0; i < count; i++)
				foreach (PageItem item in this._Document.Pages[i].Items)
					if (item.Info != null)
					{
						item.Info.PageNumber = i + 1;
						item.Info.PageCount = count;
						item.Info.RunDateTime = runTime;
						item.Text = item.Info.Render();
					}
		}

		private Page NewPage(Graphics measure, SizeF paper, PageHeader header, PageFooter footer, float bodyBottom)
		{
			Page page = new Page { Size = paper };
			this._Document.Pages.Add(page);
			if (header != null)
				this.Place(measure, page, header, this._PageSettings.Margins.Left, this._PageSettings.Margins.Top);
			if (footer != null)
				this.Place(measure, page, footer, this._PageSettings.Margins.Left, bodyBottom);
			return page;
		}

		private float BandHeight(Graphics measure, Section section)
		{
			float height = section.Height;
			foreach (ARControl control in section.Controls)
				height = Math.Max(height, control.Top + this.ControlHeight(measure, control, control.Render()));
			return height;
		}

		private float ControlHeight(Graphics measure, ARControl control, string text)
		{
			if (!control.CanGrowHeight || string.IsNullOrEmpty(text))
				return control.Height;
			using (Font font = this.Font(control.Style))
				return Math.Max(control.Height, measure.MeasureString(text, font, (int)(control.Width * measure.DpiX)).Height / measure.DpiY);
		}

		/// <summary>
		/// Adds the section's controls to the page at (left, top). A ReportInfo's text waits for the
		/// page count.
		/// </summary>
		private void Place(Graphics measure, Page page, Section section, float left, float top)
		{
			foreach (ARControl control in section.Controls)
			{
				PageItem item = new PageItem { Font = this.Font(control.Style), Alignment = this.Alignment(control.Style), Info = control as ReportInfo };
				if (item.Info == null)
					item.Text = control.Render();
				float height = this.ControlHeight(measure, control, item.Text);
				item.Bounds = new RectangleF(left + control.Left, top + control.Top, control.Width, height);
				page.Items.Add(item);
			}
		}

		/// <summary>
		/// The value of one CSS property: the control's style first, then the style sheet's Normal rule.
		/// </summary>
		private string Css(string style, string property)
		{
			foreach (string css in new[] { style, this.NormalCss() })
				foreach (string part in (css ?? "").Split(';'))
				{
					int colon = part.IndexOf(':');
					if (colon > 0 && part.Substring(0, colon).Trim() == property)
						return part.Substring(colon + 1).Trim();
				}
			return null;
		}

		private string NormalCss()
		{
			DDCssLib.StyleSheetRule normal = this._StyleSheet.Find(r => r.Name == "Normal");
			return normal == null ? null : normal.CssText;
		}

		private Font Font(string style)
		{
			string family = this.Css(style, "font-family") ?? "MS UI Gothic";
			string size = (this.Css(style, "font-size") ?? "10pt").Replace("pt", "");
			FontStyle fontStyle = this.Css(style, "font-weight") == "bold" ? FontStyle.Bold : FontStyle.Regular;
			return new Font(family, float.Parse(size, CultureInfo.InvariantCulture), fontStyle, GraphicsUnit.Point);
		}

		private StringAlignment Alignment(string style)
		{
			string align = this.Css(style, "text-align");
			return align == "center" ? StringAlignment.Center : align == "right" ? StringAlignment.Far : StringAlignment.Near;
		}

		void ISupportInitialize.BeginInit()
		{
		}

		void ISupportInitialize.EndInit()
		{
		}
	}
}
