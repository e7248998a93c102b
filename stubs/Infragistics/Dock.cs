// Stand-in for Infragistics.Win.UltraWinDock (can't be had here): unpinned panes listed as tabs on a
// strip at the form's edge; clicking a tab raises BeforeShowFlyout (cancelable) and flies the pane
// out beside the strip inside the AutoHideControl; FlyIn() hides it again. A disabled manager flies
// nothing out.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace Infragistics.Win.UltraWinDock
{
	/// <summary>
	/// A pane: its Text is the tab caption.
	/// </summary>
	public class DockableWindow : Panel
	{
	}

	public class WindowDockingArea : Panel
	{
	}

	/// <summary>
	/// The container that shows the pane that is flown out.
	/// </summary>
	public class AutoHideControl : Panel
	{
		public AutoHideControl()
		{
			this.Visible = false;
		}

		public UltraDockManager Owner
		{
			get { return this._Owner; }
			set { this._Owner = value; value.AutoHideControl = this; }
		}
		private UltraDockManager _Owner;
	}

	/// <summary>
	/// The strip at one edge of the form that lists its panes as tabs.
	/// </summary>
	public class UnpinnedTabArea : Control
	{
		private readonly List<DockableWindow> _Panes = new List<DockableWindow>();

		public UnpinnedTabArea()
		{
			this.SetStyle(ControlStyles.ResizeRedraw, true);
		}

		public UltraDockManager Owner { get; set; }

		public List<DockableWindow> Panes { get { return this._Panes; } }

		private bool Vertical { get { return this.Dock == DockStyle.Left || this.Dock == DockStyle.Right; } }

		private IEnumerable<KeyValuePair<DockableWindow, Rectangle>> Tabs(Graphics g)
		{
			int at = 4;
			foreach (DockableWindow pane in this._Panes)
			{
				int length = TextRenderer.MeasureText(g, pane.Text, this.Font).Width + 12;
				yield return new KeyValuePair<DockableWindow, Rectangle>(pane, this.Vertical
					? new Rectangle(0, at, this.Width - 1, length)
					: new Rectangle(at, 0, length, this.Height - 1));
				at += length + 2;
			}
		}

		protected override void OnPaint(PaintEventArgs e)
		{
			base.OnPaint(e);
			foreach (KeyValuePair<DockableWindow, Rectangle> tab in this.Tabs(e.Graphics))
			{
				Rectangle r = tab.Value;
				e.Graphics.FillRectangle(SystemBrushes.ControlLight, r);
				e.Graphics.DrawRectangle(SystemPens.ControlDark, r);
				Color fore = this.Owner == null || this.Owner.Enabled ? this.ForeColor : SystemColors.GrayText;
				using (Brush brush = new SolidBrush(fore))
				{
					if (this.Vertical)
					{
						e.Graphics.TranslateTransform(r.Right - 3, r.Top + 6);
						e.Graphics.RotateTransform(90);
						e.Graphics.DrawString(tab.Key.Text, this.Font, brush, 0, 0);
						e.Graphics.ResetTransform();
					}
					else
						e.Graphics.DrawString(tab.Key.Text, this.Font, brush, r.Left + 6, r.Top + 3);
				}
			}
		}

		protected override void OnMouseClick(MouseEventArgs e)
		{
			base.OnMouseClick(e);
			if (this.Owner == null)
				return;
			using (Graphics g = this.CreateGraphics())
				foreach (KeyValuePair<DockableWindow, Rectangle> tab in this.Tabs(g))
					if (tab.Value.Contains(e.Location))
					{
						this.Owner.FlyOut(this, tab.Key);
						return;
					}
		}
	}

	public class CancelableControlPaneEventArgs : CancelEventArgs
	{
		private readonly DockableWindow _Pane;

		public CancelableControlPaneEventArgs(DockableWindow pane)
		{
			this._Pane = pane;
		}

		public DockableWindow Pane { get { return this._Pane; } }
	}

	public delegate void CancelableControlPaneEventHandler(object sender, CancelableControlPaneEventArgs e);

	public class UltraDockManager : Component, ISupportInitialize
	{
		private bool _Enabled = true;

		public UltraDockManager()
		{
		}

		public UltraDockManager(IContainer container)
		{
			container.Add(this);
		}

		public event CancelableControlPaneEventHandler BeforeShowFlyout;

		internal AutoHideControl AutoHideControl;

		private DockableWindow FlyoutPane;

		public bool Enabled
		{
			get { return this._Enabled; }
			set
			{
				this._Enabled = value;
				if (this.AutoHideControl != null && this.AutoHideControl.Parent != null)
					foreach (Control c in this.AutoHideControl.Parent.Controls)
						if (c is UnpinnedTabArea)
							c.Invalidate();
			}
		}

		internal void FlyOut(UnpinnedTabArea area, DockableWindow pane)
		{
			if (!this._Enabled || this.AutoHideControl == null)
				return;
			if (this.FlyoutPane == pane)
			{
				this.FlyIn();
				return;
			}

			CancelableControlPaneEventArgs e = new CancelableControlPaneEventArgs(pane);
			if (this.BeforeShowFlyout != null)
				this.BeforeShowFlyout(this, e);
			if (e.Cancel)
				return;

			AutoHideControl host = this.AutoHideControl;
			foreach (Control c in host.Controls)
				c.Visible = c == pane;
			if (pane.Parent != host)
				host.Controls.Add(pane);
			pane.Location = Point.Empty;

			switch (area.Dock)
			{
				case DockStyle.Left:
					host.Bounds = new Rectangle(area.Right, area.Top, pane.Width, area.Height);
					break;
				case DockStyle.Right:
					host.Bounds = new Rectangle(area.Left - pane.Width, area.Top, pane.Width, area.Height);
					break;
				case DockStyle.Top:
					host.Bounds = new Rectangle(area.Left, area.Bottom, area.Width, pane.Height);
					break;
				default:
					host.Bounds = new Rectangle(area.Left, area.Top - pane.Height, area.Width, pane.Height);
					break;
			}
			pane.Size = host.ClientSize;
			pane.Visible = true;
			this.FlyoutPane = pane;
			host.Visible = true;
			host.BringToFront();
		}

		/// <summary>
		/// Hides the pane that is flown out.
		/// </summary>
		public void FlyIn()
		{
			if (this.AutoHideControl != null)
				this.AutoHideControl.Visible = false;
			this.FlyoutPane = null;
		}

		void ISupportInitialize.BeginInit()
		{
		}

		void ISupportInitialize.EndInit()
		{
		}
	}
}
