// Stand-in part of Infragistics.Win.UltraWinSchedule.UltraMonthViewSingleBase (can't be had here):
// the two members that 004's fragment calls on the control and that no file defines. The stand-in
// draws no header scroll buttons and no activities area, so neither has an accessible object.
using System.Windows.Forms;

namespace Infragistics.Win.UltraWinSchedule
{
	public abstract partial class UltraMonthViewSingleBase
	{
		internal AccessibleObject GetOwnerHeaderScrollButtonAccessibleObject(bool previous)
		{
			return null;
		}

		internal AccessibleObject ActivitiesAccessibleObject
		{
			get { return null; }
		}
	}
}
