// Stand-in for DataDynamics.ActiveReports.Viewer.Viewer (can't be had here): shows a report
// Document's pages one at a time with page buttons and zoom, and prints them through a
// PrintDocument.
using System;
using System.Drawing;
using System.Drawing.Printing;
using System.Windows.Forms;

namespace DataDynamics.ActiveReports.Viewer
{
	public class Viewer : UserControl
	{
		private readonly ToolStrip _Tools = new ToolStrip();
		private readonly ToolStripLabel _PageLabel = new ToolStripLabel();
		private readonly Panel _Scroller = new Panel { Dock = DockStyle.Fill, AutoScroll = true, BackColor = SystemColors.AppWorkspace };
		private readonly PagePanel _PagePanel = new PagePanel();
		private Document.Document _Document;
		private int _PageIndex;
		private float _Zoom = 1f;

		public Viewer()
		{
			this._Tools.Items.Add("印刷", null, delegate { this.Print(); });
			this._Tools.Items.Add(new ToolStripSeparator());
			this._Tools.Items.Add("◀", null, delegate { this.ShowPage(this._PageIndex - 1); });
			this._Tools.Items.Add(this._PageLabel);
			this._Tools.Items.Add("▶", null, delegate { this.ShowPage(this._PageIndex + 1); });
			this._Tools.Items.Add(new ToolStripSeparator());
			this._Tools.Items.Add("拡大", null, delegate { this.SetZoom(this._Zoom * 1.25f); });
			this._Tools.Items.Add("縮小", null, delegate { this.SetZoom(this._Zoom / 1.25f); });
			this._Scroller.Controls.Add(this._PagePanel);
			this.Controls.Add(this._Scroller);
			this.Controls.Add(this._Tools);
		}

		public Document.Document Document
		{
			get { return this._Document; }
			set { this._Document = value; this.ShowPage(0); }
		}

		private void SetZoom(float zoom)
		{
			this._Zoom = Math.Max(0.25f, Math.Min(4f, zoom));
			this.ShowPage(this._PageIndex);
		}

		private void ShowPage(int index)
		{
			int count = this._Document == null ? 0 : this._Document.Pages.Count;
			this._PageIndex = Math.Max(0, Math.Min(count - 1, index));
			this._PageLabel.Text = count == 0 ? "0 / 0" : (this._PageIndex + 1) + " / " + count;
			this._PagePanel.Page = count == 0 ? null : this._Document.Pages[this._PageIndex];
			this._PagePanel.Zoom = this._Zoom;
			this._PagePanel.Bounds = count == 0 ? Rectangle.Empty : new Rectangle(10, 10,
				(int)(this._PagePanel.Page.Size.Width * 96 * this._Zoom), (int)(this._PagePanel.Page.Size.Height * 96 * this._Zoom));
			this._PagePanel.Invalidate();
		}

		private void Print()
		{
			if (this._Document == null || this._Document.Pages.Count == 0)
				return;
			using (PrintDocument print = new PrintDocument())
			using (PrintDialog dialog = new PrintDialog { Document = print, UseEXDialog = true })
			{
				int next = 0;
				print.PrintPage += delegate(object sender, PrintPageEventArgs e)
				{
					this._Document.Pages[next++].Draw(e.Graphics, e.Graphics.DpiX);
					e.HasMorePages = next < this._Document.Pages.Count;
				};
				if (dialog.ShowDialog(this) == DialogResult.OK)
					print.Print();
			}
		}

		private class PagePanel : Control
		{
			public Document.Page Page;
			public float Zoom = 1f;

			public PagePanel()
			{
				this.SetStyle(ControlStyles.OptimizedDoubleBuffer | ControlStyles.AllPaintingInWmPaint | ControlStyles.UserPaint, true);
				this.BackColor = Color.White;
			}

			protected override void OnPaint(PaintEventArgs e)
			{
				base.OnPaint(e);
				if (this.Page == null)
					return;
				this.Page.Draw(e.Graphics, 96 * this.Zoom);
			}
		}
	}
}
