// Stand-in for Infragistics.Win.UltraWinEditors.UltraDateTimeEditor (can't be had here): a date
// picker whose Value is an Object holding a Date, raising TextChanged whenever the value changes.
using System;
using System.ComponentModel;
using System.Windows.Forms;

namespace Infragistics.Win.UltraWinEditors
{
	public class UltraDateTimeEditor : DateTimePicker, ISupportInitialize
	{
		private bool _Nullable = true;

		public UltraDateTimeEditor()
		{
			this.Format = DateTimePickerFormat.Short;
		}

		public bool Nullable
		{
			get { return this._Nullable; }
			set { this._Nullable = value; }
		}

		public new object Value
		{
			get { return base.Value; }
			set { base.Value = Convert.ToDateTime(value); }
		}

		protected override void OnValueChanged(EventArgs eventargs)
		{
			base.OnValueChanged(eventargs);
			this.OnTextChanged(EventArgs.Empty);
		}

		void ISupportInitialize.BeginInit()
		{
		}

		void ISupportInitialize.EndInit()
		{
		}
	}
}
