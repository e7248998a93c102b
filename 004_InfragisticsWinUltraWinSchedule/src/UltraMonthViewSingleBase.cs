/*
 * Adds to the nested accessible object two private helpers, each of which finds the owning control
 * through the owner UI element and hands the request to it, returning null when that control is
 * not an UltraMonthViewSingleBase. Also defines a small cache of two border style values that
 * Reset returns to Default.
 */
#region Using directives

using System.Windows.Forms;
using System.Security.Permissions;
using Infragistics.Shared;
using Infragistics.Win;
using Infragistics.Win.Misc;
using Infragistics.Win.UltraWinSchedule.Design;
using System.ComponentModel.Design;
using Infragistics.Win.Layout;

#endregion // Using directives

namespace Infragistics.Win.UltraWinSchedule
{
	/// <summary>
	/// Base class for controls that display a single calendar month.
	/// </summary>
	public abstract partial class UltraMonthViewSingleBase : UltraScheduleControlBase, 
		ISelectionManager		,
		ISilentTextBoxOwner, IEmbeddableEditorOwner
	{
		#region OwnerAccessibleObjectBase

		/// <summary>
		/// An AccessibleObject of the UltraMonthViewSingleBase control.
		/// </summary>
		public new partial class OwnerAccessibleObjectBase : UIElementAccessibleObject
		{
			#region GetOwnerHeaderScrollButtonAccessibleObject

			/// <summary>
			/// The previous flag is passed unchanged to the owning control, which picks the
			/// matching header scroll button.
			/// </summary>
			private AccessibleObject GetOwnerHeaderScrollButtonAccessibleObject(bool previous)
			{
				// The as cast gives null instead of throwing when the element belongs to another
				// control type.
				UltraMonthViewSingleBase ownerControl = this.ownerUIElement.Control as UltraMonthViewSingleBase;

				if (null == ownerControl)
					return null;

				return ownerControl.GetOwnerHeaderScrollButtonAccessibleObject(previous);
			}

			#endregion //GetOwnerHeaderScrollButtonAccessibleObject

			#region GetActivitiesAccessibleObject

			/// <summary>
			/// Returns null when there is no owning month view control.
			/// </summary>
			private AccessibleObject GetActivitiesAccessibleObject()
			{
				UltraMonthViewSingleBase ownerControl = this.ownerUIElement.Control as UltraMonthViewSingleBase;

				if (null == ownerControl)
					return null;

				return ownerControl.ActivitiesAccessibleObject;
			}

			#endregion //GetActivitiesAccessibleObject
		}

		#endregion // OwnerAccessibleObjectBase

		#region MonthViewSingleBaseBorderStyleCache
        
		/// <summary>
		/// Both styles start at Default.
		/// </summary>
		internal class MonthViewSingleBaseBorderStyleCache
		{
			public UIElementBorderStyle borderStyleDay = UIElementBorderStyle.Default;
			public UIElementBorderStyle borderStyleControl = UIElementBorderStyle.Default;
            
			/// <summary>
			/// Being virtual, a derived cache can override it to clear further fields.
			/// </summary>
			public virtual void Reset()
			{
				this.borderStyleControl = UIElementBorderStyle.Default;
				this.borderStyleDay = UIElementBorderStyle.Default;
			}
		}

		#endregion //MonthViewSingleBaseBorderStyleCache
	}
}
