// Stand-in for Infragistics.Win.UltraWinTabControl (can't be had here): a tab control over the
// WinForms TabControl whose pages know their tab's 0-based Index, with a cancelable
// SelectedTabChanging followed by SelectedTabChanged.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace Infragistics.Win.UltraWinTabControl
{
	public class UltraTab
	{
		private readonly UltraTabPageControl _TabPage;

		internal UltraTab(UltraTabPageControl tabPage)
		{
			this._TabPage = tabPage;
		}

		public int Index
		{
			get
			{
				TabControl owner = this._TabPage.Parent as TabControl;
				return owner == null ? -1 : owner.TabPages.IndexOf(this._TabPage);
			}
		}

		public UltraTabPageControl TabPage { get { return this._TabPage; } }
	}

	public class UltraTabPageControl : TabPage
	{
		private readonly UltraTab _Tab;

		public UltraTabPageControl()
		{
			this._Tab = new UltraTab(this);
		}

		public UltraTab Tab { get { return this._Tab; } }

		protected override void OnPaintBackground(PaintEventArgs e)
		{
			base.OnPaintBackground(e);
			UltraTabControl owner = this.Parent as UltraTabControl;
			if (owner != null)
				owner.ClientAreaAppearance.PaintBackground(e.Graphics, this.ClientRectangle);
		}
	}

	/// <summary>
	/// Holds controls shown on every tab; here a plain container outside the tab pages.
	/// </summary>
	public class UltraTabSharedControlsPage : Panel
	{
	}

	public class SelectedTabChangingEventArgs : CancelEventArgs
	{
	}

	public class SelectedTabChangedEventArgs : EventArgs
	{
	}

	public delegate void SelectedTabChangingEventHandler(object sender, SelectedTabChangingEventArgs e);
	public delegate void SelectedTabChangedEventHandler(object sender, SelectedTabChangedEventArgs e);

	public class UltraTabControl : TabControl, ISupportInitialize
	{
		private Appearance _ClientAreaAppearance;
		private bool _Initializing;

		public event SelectedTabChangingEventHandler SelectedTabChanging;
		public event SelectedTabChangedEventHandler SelectedTabChanged;

		public Appearance ClientAreaAppearance
		{
			get
			{
				if (this._ClientAreaAppearance == null)
				{
					this._ClientAreaAppearance = new Appearance();
					this._ClientAreaAppearance.Changed += delegate { if (this.SelectedTab != null) this.SelectedTab.TabPage.Invalidate(); };
				}
				return this._ClientAreaAppearance;
			}
		}

		public new UltraTab SelectedTab
		{
			get
			{
				UltraTabPageControl page = base.SelectedTab as UltraTabPageControl;
				return page == null ? null : page.Tab;
			}
			set
			{
				base.SelectedTab = value == null ? null : value.TabPage;
			}
		}

		/// <summary>
		/// Raised while the old tab is still selected, so a handler that cancels keeps it.
		/// </summary>
		protected override void OnDeselecting(TabControlCancelEventArgs e)
		{
			base.OnDeselecting(e);
			if (e.Cancel || this._Initializing || this.SelectedTabChanging == null)
				return;

			SelectedTabChangingEventArgs args = new SelectedTabChangingEventArgs();
			this.SelectedTabChanging(this, args);
			e.Cancel = args.Cancel;
		}

		protected override void OnSelectedIndexChanged(EventArgs e)
		{
			base.OnSelectedIndexChanged(e);
			if (!this._Initializing && this.SelectedTabChanged != null)
				this.SelectedTabChanged(this, new SelectedTabChangedEventArgs());
		}

		/// <summary>
		/// The designer's BeginInit/EndInit: no tab events while the form is being built.
		/// </summary>
		void ISupportInitialize.BeginInit()
		{
			this._Initializing = true;
		}

		void ISupportInitialize.EndInit()
		{
			this._Initializing = false;
		}
	}
}
