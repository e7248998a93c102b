// Stand-in for Infragistics.Win.UltraWinSchedule (can't be had here): calendar info (days, the
// active day and its event), calendar look (per-day appearances) and a multi-month view that draws
// the months, applies the day looks, and activates the day that is clicked.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace Infragistics.Win.UltraWinSchedule
{
	[Flags]
	public enum LookObjects
	{
		Days = 1,
		Months = 2
	}

	public class Appointment
	{
		public object Tag { get; set; }
	}

	public class Month
	{
		private readonly DateTime _FirstDay;

		internal Month(DateTime date)
		{
			this._FirstDay = new DateTime(date.Year, date.Month, 1);
		}

		internal DateTime FirstDay { get { return this._FirstDay; } }
	}

	public class Day
	{
		private readonly UltraCalendarInfo _Info;
		private readonly DateTime _Date;
		private bool _Selected;

		internal Day(UltraCalendarInfo info, DateTime date)
		{
			this._Info = info;
			this._Date = date;
		}

		public DateTime Date { get { return this._Date; } }

		public bool Selected
		{
			get { return this._Selected; }
			set { this._Selected = value; this._Info.OnChanged(); }
		}

		/// <summary>
		/// True when this day is the calendar's active day; setting it True makes it so.
		/// </summary>
		public bool Activated
		{
			get { return this._Info.ActiveDay == this; }
			set
			{
				if (value)
					this._Info.ActiveDay = this;
			}
		}
	}

	public class AfterActiveDayChangedEventArgs : EventArgs
	{
		private readonly Day _Day;

		public AfterActiveDayChangedEventArgs(Day day)
		{
			this._Day = day;
		}

		public Day Day { get { return this._Day; } }
	}

	public delegate void AfterActiveDayChangedEventHandler(object sender, AfterActiveDayChangedEventArgs e);

	public class AppointmentsDataBinding
	{
		private object _DataSource;
		private string _DataMember;

		public void SetDataBinding(object dataSource, string dataMember)
		{
			this._DataSource = dataSource;
			this._DataMember = dataMember;
		}
	}

	public class UltraCalendarInfo : Component
	{
		private readonly Dictionary<DateTime, Day> _Days = new Dictionary<DateTime, Day>();
		private readonly AppointmentsDataBinding _DataBindingsForAppointments = new AppointmentsDataBinding();
		private Day _ActiveDay;

		public UltraCalendarInfo()
		{
		}

		public UltraCalendarInfo(IContainer container)
		{
			container.Add(this);
		}

		public event AfterActiveDayChangedEventHandler AfterActiveDayChanged;

		internal event EventHandler Changed;

		public AppointmentsDataBinding DataBindingsForAppointments { get { return this._DataBindingsForAppointments; } }

		/// <summary>
		/// The active day; today until another day is activated.
		/// </summary>
		public Day ActiveDay
		{
			get
			{
				if (this._ActiveDay == null)
					this._ActiveDay = this.GetDay(DateTime.Today);
				return this._ActiveDay;
			}
			set
			{
				if (value == this._ActiveDay)
					return;
				this._ActiveDay = value;
				this.OnChanged();
				if (value != null && this.AfterActiveDayChanged != null)
					this.AfterActiveDayChanged(this, new AfterActiveDayChangedEventArgs(value));
			}
		}

		public Month GetMonth(DateTime date)
		{
			return new Month(date);
		}

		internal Day GetDay(DateTime date)
		{
			Day day;
			if (!this._Days.TryGetValue(date.Date, out day))
			{
				day = new Day(this, date.Date);
				this._Days.Add(date.Date, day);
			}
			return day;
		}

		internal void OnChanged()
		{
			if (this.Changed != null)
				this.Changed(this, EventArgs.Empty);
		}
	}

	public class DayLook
	{
		private readonly Appearance _Appearance = new Appearance();

		public Appearance Appearance { get { return this._Appearance; } }
	}

	public class UltraCalendarLook : Component
	{
		private readonly Dictionary<DateTime, DayLook> _DayLooks = new Dictionary<DateTime, DayLook>();

		public UltraCalendarLook()
		{
		}

		public UltraCalendarLook(IContainer container)
		{
			container.Add(this);
		}

		internal event EventHandler Changed;

		/// <summary>
		/// The look of one date, made when create is true and the date has none yet.
		/// </summary>
		public DayLook GetDayLook(DateTime date, bool create)
		{
			DayLook look;
			if (!this._DayLooks.TryGetValue(date.Date, out look) && create)
			{
				look = new DayLook();
				look.Appearance.Changed += delegate { this.OnChanged(); };
				this._DayLooks.Add(date.Date, look);
			}
			return look;
		}

		public void ResetDateLooks(LookObjects lookObjects)
		{
			if ((lookObjects & LookObjects.Days) != 0)
				this._DayLooks.Clear();
			this.OnChanged();
		}

		private void OnChanged()
		{
			if (this.Changed != null)
				this.Changed(this, EventArgs.Empty);
		}
	}

	public class UltraScheduleControlBase : Control
	{
		public UltraScheduleControlBase()
		{
		}

		public class OwnerAccessibleObjectBase : UIElementAccessibleObject
		{
		}
	}

	public class UltraMonthViewMulti : UltraScheduleControlBase, ISupportInitialize
	{
		private const int CellWidth = 26, CellHeight = 18, TitleHeight = 22, Gap = 8;
		private UltraCalendarInfo _CalendarInfo;
		private UltraCalendarLook _CalendarLook;
		private Month _FirstMonth;

		public UltraMonthViewMulti()
		{
			this.SetStyle(ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw | ControlStyles.UserPaint | ControlStyles.AllPaintingInWmPaint, true);
			this.BackColor = SystemColors.Window;
		}

		public UltraCalendarInfo CalendarInfo
		{
			get
			{
				if (this._CalendarInfo == null)
					this.CalendarInfo = new UltraCalendarInfo();
				return this._CalendarInfo;
			}
			set
			{
				if (this._CalendarInfo != null)
					this._CalendarInfo.Changed -= this.Repaint;
				this._CalendarInfo = value;
				if (value != null)
					value.Changed += this.Repaint;
				this.Invalidate();
			}
		}

		public UltraCalendarLook CalendarLook
		{
			get { return this._CalendarLook; }
			set
			{
				if (this._CalendarLook != null)
					this._CalendarLook.Changed -= this.Repaint;
				this._CalendarLook = value;
				if (value != null)
					value.Changed += this.Repaint;
				this.Invalidate();
			}
		}

		public Month FirstMonth
		{
			get
			{
				if (this._FirstMonth == null)
					this._FirstMonth = this.CalendarInfo.GetMonth(DateTime.Today);
				return this._FirstMonth;
			}
			set { this._FirstMonth = value; this.Invalidate(); }
		}

		private void Repaint(object sender, EventArgs e)
		{
			this.Invalidate();
		}

		private Size MonthSize { get { return new Size(CellWidth * 7, TitleHeight + CellHeight * 7); } }

		/// <summary>
		/// The months laid out in the control, left to right, then top to bottom.
		/// </summary>
		private IEnumerable<KeyValuePair<DateTime, Point>> Months()
		{
			Size size = this.MonthSize;
			int columns = Math.Max(1, (this.Width + Gap) / (size.Width + Gap));
			int rows = Math.Max(1, (this.Height + Gap) / (size.Height + Gap));
			int x0 = Math.Max(0, (this.Width - columns * (size.Width + Gap) + Gap) / 2);
			for (int i = 0; i < columns * rows; i++)
				yield return new KeyValuePair<DateTime, Point>(this.FirstMonth.FirstDay.AddMonths(i),
					new Point(x0 + (i % columns) * (size.Width + Gap), (i / columns) * (size.Height + Gap)));
		}

		private static Rectangle CellBounds(DateTime first, Point origin, DateTime date)
		{
			int index = (int)first.DayOfWeek + date.Day - 1;
			return new Rectangle(origin.X + (index % 7) * CellWidth, origin.Y + TitleHeight + CellHeight * (1 + index / 7), CellWidth, CellHeight);
		}

		public Day GetDayFromPoint(Point point)
		{
			foreach (KeyValuePair<DateTime, Point> month in this.Months())
				for (DateTime d = month.Key; d.Month == month.Key.Month; d = d.AddDays(1))
					if (CellBounds(month.Key, month.Value, d).Contains(point))
						return this.CalendarInfo.GetDay(d);
			return null;
		}

		protected override void OnMouseDown(MouseEventArgs e)
		{
			base.OnMouseDown(e);
			Day day = this.GetDayFromPoint(e.Location);
			if (day == null)
				return;
			this.CalendarInfo.ActiveDay.Selected = false;
			day.Activated = true;
			day.Selected = true;
		}

		protected override void OnPaint(PaintEventArgs e)
		{
			base.OnPaint(e);
			Graphics g = e.Graphics;
			StringFormat centre = new StringFormat { Alignment = StringAlignment.Center, LineAlignment = StringAlignment.Center };
			string[] weekdays = { "日", "月", "火", "水", "木", "金", "土" };
			using (Font bold = new Font(this.Font, FontStyle.Bold))
			{
				foreach (KeyValuePair<DateTime, Point> month in this.Months())
				{
					Point o = month.Value;
					Rectangle title = new Rectangle(o.X, o.Y, CellWidth * 7, TitleHeight - 2);
					g.FillRectangle(SystemBrushes.ActiveCaption, title);
					g.DrawString(month.Key.ToString("yyyy年M月"), bold, SystemBrushes.ActiveCaptionText, title, centre);
					for (int i = 0; i < 7; i++)
						g.DrawString(weekdays[i], this.Font, i == 0 ? Brushes.Red : i == 6 ? Brushes.Blue : SystemBrushes.GrayText,
							new Rectangle(o.X + i * CellWidth, o.Y + TitleHeight, CellWidth, CellHeight), centre);

					for (DateTime d = month.Key; d.Month == month.Key.Month; d = d.AddDays(1))
						this.PaintDay(g, CellBounds(month.Key, month.Value, d), d, bold, centre);
				}
			}
		}

		private void PaintDay(Graphics g, Rectangle cell, DateTime date, Font bold, StringFormat centre)
		{
			Day day = this.CalendarInfo.GetDay(date);
			DayLook look = this._CalendarLook == null ? null : this._CalendarLook.GetDayLook(date, false);
			Color fore = this.ForeColor;
			Font font = this.Font;
			if (look != null)
			{
				look.Appearance.PaintBackground(g, cell);
				if (!look.Appearance.ForeColor.IsEmpty)
					fore = look.Appearance.ForeColor;
				if (look.Appearance.FontData.Bold == DefaultableBoolean.True)
					font = bold;
			}

			if (day.Selected)
			{
				g.FillRectangle(SystemBrushes.Highlight, cell);
				fore = SystemColors.HighlightText;
			}
			if (date == DateTime.Today)
				g.DrawRectangle(Pens.Red, cell.X, cell.Y, cell.Width - 1, cell.Height - 1);
			if (day.Activated)
				ControlPaint.DrawFocusRectangle(g, cell);

			using (Brush brush = new SolidBrush(fore))
				g.DrawString(date.Day.ToString(), font, brush, cell, centre);
		}

		void ISupportInitialize.BeginInit()
		{
		}

		void ISupportInitialize.EndInit()
		{
		}
	}
}
