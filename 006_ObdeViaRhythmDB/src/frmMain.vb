Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Imports ObdeVia.Rhythm.Shared.Common

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds designer-created components that are not child controls of the form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Private WithEvents keeps Handles clauses in this class working, but unlike the Friend
    ''' fields, other classes cannot reach this field.
    ''' </summary>
    Private WithEvents _frmMainAutoHideControl As Infragistics.Win.UltraWinDock.AutoHideControl

    ''' <summary>
    ''' Together with the three fields below, this gives one unpinned tab area per form edge, all of
    ''' the same type. Assigning a WithEvents field detaches Handles-clause handlers from the old
    ''' object and attaches them to the new one, so replacing an area at run time keeps its
    ''' handlers.
    ''' </summary>
    Private WithEvents _frmMainUnpinnedTabAreaTop As Infragistics.Win.UltraWinDock.UnpinnedTabArea

    Private WithEvents _frmMainUnpinnedTabAreaBottom As Infragistics.Win.UltraWinDock.UnpinnedTabArea

    Private WithEvents _frmMainUnpinnedTabAreaLeft As Infragistics.Win.UltraWinDock.UnpinnedTabArea

    Private WithEvents _frmMainUnpinnedTabAreaRight As Infragistics.Win.UltraWinDock.UnpinnedTabArea

    ''' <summary>
    ''' From here on, the fields mix Private and Friend access with no set order. A Private control
    ''' is visible only inside frmMain, including its other partial files, so changing one to Friend
    ''' opens it to every class in the assembly.
    ''' </summary>
    Private WithEvents txtAge As System.Windows.Forms.TextBox
    Private WithEvents lblAge_Age As System.Windows.Forms.Label
    Private WithEvents lblBirthday_Day As System.Windows.Forms.Label
    Private WithEvents lblBirthday_Month As System.Windows.Forms.Label
    Private WithEvents lblBirthday_Year As System.Windows.Forms.Label
    ''' <summary>
    ''' The five anniversary label sets are numbered 1 to 5 but declared from 5 down, with the Day
    ''' and Month pairs interleaved. Declaration order in a class has no effect at run time, so
    ''' layout and tab order come only from the controls' own properties and the order in which they
    ''' are added to a parent.
    ''' </summary>
    Private WithEvents lblAnniversary_Year5 As System.Windows.Forms.Label
    Private WithEvents lblAnniversary_Year4 As System.Windows.Forms.Label
    Private WithEvents lblAnniversary_Year3 As System.Windows.Forms.Label
    Private WithEvents lblAnniversary_Year2 As System.Windows.Forms.Label
    Private WithEvents lblAnniversary_Year1 As System.Windows.Forms.Label
    Private WithEvents lblAnniversary_Day5 As System.Windows.Forms.Label
    Private WithEvents lblAnniversary_Month5 As System.Windows.Forms.Label
    Private WithEvents lblAnniversary_Day4 As System.Windows.Forms.Label
    Private WithEvents lblAnniversary_Month4 As System.Windows.Forms.Label
    Private WithEvents lblAnniversary_Day3 As System.Windows.Forms.Label
    Private WithEvents lblAnniversary_Month3 As System.Windows.Forms.Label
    Private WithEvents lblAnniversary_Day2 As System.Windows.Forms.Label
    Private WithEvents lblAnniversary_Month2 As System.Windows.Forms.Label
    Private WithEvents lblAnniversary_Day1 As System.Windows.Forms.Label
    Private WithEvents lblAnniversary_Month1 As System.Windows.Forms.Label
    ''' <summary>
    ''' Any code in the assembly can reassign a Friend WithEvents field. Each reassignment moves
    ''' this class's Handles-clause handlers to the new control, so another class replacing it
    ''' changes which control this form reacts to.
    ''' </summary>
    Friend WithEvents txtOwnerAddress2 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The three owner birthday combo boxes report SelectedIndex -1 while nothing is chosen. With
    ''' the default DropDown style the user may also type free text, so Text can hold a value that
    ''' is not in Items, and SelectedItem is then Nothing.
    ''' </summary>
    Friend WithEvents cboOwnerBirthday_Day As System.Windows.Forms.ComboBox
    Private WithEvents lblOwnerBirthday_Day As System.Windows.Forms.Label
    Friend WithEvents txtOwnerName As System.Windows.Forms.TextBox
    Friend WithEvents cboOwnerBirthday_Year As System.Windows.Forms.ComboBox
    Friend WithEvents cboOwnerBirthday_Month As System.Windows.Forms.ComboBox
    Private WithEvents lblOwnerBirthday_Month As System.Windows.Forms.Label
    Private WithEvents lblOwnerBirthday_Year As System.Windows.Forms.Label
    Friend WithEvents txtOwnerKana As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Label6 is Private while Label7 to Label10 further down are Friend, so only the latter can be
    ''' reached from other classes.
    ''' </summary>
    Private WithEvents Label6 As System.Windows.Forms.Label
    ''' <summary>
    ''' The three save buttons are numbered for tabs 1, 2 and 4; no save button field here is
    ''' numbered 3.
    ''' </summary>
    Friend WithEvents btnTab1Save As System.Windows.Forms.Button
    Friend WithEvents btnTab2Save As System.Windows.Forms.Button
    Friend WithEvents btnTab4Save As System.Windows.Forms.Button
    Friend WithEvents cboHoroscope As System.Windows.Forms.ComboBox
    Friend WithEvents UltraPrintDocument1 As Infragistics.Win.Printing.UltraPrintDocument
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' ShowDialog returns DialogResult.OK only when the user confirms a file. On Cancel, FileName
    ''' keeps whatever it held before, so the dialog result must be checked rather than FileName
    ''' alone.
    ''' </summary>
    Friend WithEvents ofDlg As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ugbOutputCondition As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraGroupBox2 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents ugbOutPutData As Infragistics.Win.Misc.UltraGroupBox
    ''' <summary>
    ''' The output column check boxes start unchecked by default. Checked shows only two states:
    ''' with ThreeState on, an Indeterminate box reads Checked as True, so code that needs the third
    ''' state must read CheckState.
    ''' </summary>
    Friend WithEvents chkCustomerName As System.Windows.Forms.CheckBox
    Friend WithEvents chkSex As System.Windows.Forms.CheckBox
    Friend WithEvents chkCustomerNo As System.Windows.Forms.CheckBox
    Friend WithEvents chkCustomerKana As System.Windows.Forms.CheckBox
    Friend WithEvents chkZipCode As System.Windows.Forms.CheckBox
    Friend WithEvents chkBloodType As System.Windows.Forms.CheckBox
    Friend WithEvents chkHoroScope As System.Windows.Forms.CheckBox
    Friend WithEvents chkAge As System.Windows.Forms.CheckBox
    Friend WithEvents chkBirthday As System.Windows.Forms.CheckBox
    Friend WithEvents chkKeitaiMailAddr As System.Windows.Forms.CheckBox
    Friend WithEvents chkPCMailAddress As System.Windows.Forms.CheckBox
    Friend WithEvents chkKeitaiTel As System.Windows.Forms.CheckBox
    Friend WithEvents chkTel As System.Windows.Forms.CheckBox
    Friend WithEvents chkAddressPref As System.Windows.Forms.CheckBox
    Friend WithEvents chkPost As System.Windows.Forms.CheckBox
    Friend WithEvents chkSection As System.Windows.Forms.CheckBox
    Friend WithEvents chkOffice As System.Windows.Forms.CheckBox
    Friend WithEvents chkOfficeTel As System.Windows.Forms.CheckBox
    Friend WithEvents chkOfficeAddr As System.Windows.Forms.CheckBox
    Friend WithEvents chkOfficeZipCode As System.Windows.Forms.CheckBox
    Friend WithEvents chkOccupation As System.Windows.Forms.CheckBox
    Friend WithEvents chkRemarks As System.Windows.Forms.CheckBox
    Friend WithEvents chkURL As System.Windows.Forms.CheckBox
    Friend WithEvents chkStatus As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Images in an ImageList are addressed by zero-based index or by key. Reading Images with an
    ''' index at or past Count throws ArgumentOutOfRangeException.
    ''' </summary>
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ugbNameSettings As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents cboItemSelect As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' With AllowUserToAddRows at its default of True, the grid keeps an extra blank new row.
    ''' Rows.Count is then one more than the data rows: three names give a count of 4, and loops
    ''' over the rows must skip the row whose IsNewRow is True.
    ''' </summary>
    Friend WithEvents dgvNameList As System.Windows.Forms.DataGridView
    Friend WithEvents btnSelectMedia As System.Windows.Forms.Button
    Friend WithEvents btnSelectOccupation As System.Windows.Forms.Button
    Friend WithEvents btnSelectEnqueteItem As System.Windows.Forms.Button
    Friend WithEvents btnSelectEnqueteDetail As System.Windows.Forms.Button
    Friend WithEvents btnSelectCondition As System.Windows.Forms.Button
    Friend WithEvents chkCondAge As System.Windows.Forms.CheckBox
    Friend WithEvents chkCondBirthYear As System.Windows.Forms.CheckBox
    Friend WithEvents chkCondBloodType As System.Windows.Forms.CheckBox
    Friend WithEvents chkCondHoroscope As System.Windows.Forms.CheckBox
    Friend WithEvents chkCondSex As System.Windows.Forms.CheckBox
    Friend WithEvents chkCondBirthDay As System.Windows.Forms.CheckBox
    Friend WithEvents chkCondBirthMonth As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnquete1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnquete5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnquete4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnquete3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkMedia As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnquete2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkCondEnquete5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkCondEnquete4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkCondEnquete3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkCondMedia As System.Windows.Forms.CheckBox
    Friend WithEvents chkCondEnquete2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkCondEnquete1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkCondOccupation As System.Windows.Forms.CheckBox
    Friend WithEvents chkCondStatus As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    ''' <summary>
    ''' The member search buttons keep the suffixes _A, _Wa, _VU and _All as they stand. A Handles
    ''' clause must name each field exactly, so renaming one means renaming it in every Handles
    ''' clause too.
    ''' </summary>
    Friend WithEvents btnMemberSearch_A As System.Windows.Forms.Button
    Friend WithEvents btnMemberSearch_Wa As System.Windows.Forms.Button
    Friend WithEvents btnMemberSearch_VU As System.Windows.Forms.Button
    Friend WithEvents cboAddress1 As System.Windows.Forms.ComboBox
    Friend WithEvents cboOfficeAddress1 As System.Windows.Forms.ComboBox
    Friend WithEvents btnMemberSearch_All As System.Windows.Forms.Button
    Friend WithEvents btnMasterSave As System.Windows.Forms.Button
    Friend WithEvents chkCondPref As System.Windows.Forms.CheckBox
    Friend WithEvents chkAddr As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' cmdHelp uses a cmd prefix, unlike the btn buttons around it, so a search by the btn prefix
    ''' will not find it.
    ''' </summary>
    Friend WithEvents cmdHelp As System.Windows.Forms.Button
    Friend WithEvents btnPhoto1Del As System.Windows.Forms.Button
    Friend WithEvents btnPhoto2Del As System.Windows.Forms.Button
    ''' <summary>
    ''' Each From/To pair of combo boxes gives a range as text. Compared as strings, "10" sorts
    ''' before "9", so From "9" and To "10" would look reversed unless both values are converted to
    ''' numbers first.
    ''' </summary>
    Friend WithEvents cboCondBirthYearFrom As System.Windows.Forms.ComboBox
    Friend WithEvents cboCondBirthYearTo As System.Windows.Forms.ComboBox
    Friend WithEvents cboCondBirthMonthTo As System.Windows.Forms.ComboBox
    Friend WithEvents cboCondBirthMonthFrom As System.Windows.Forms.ComboBox
    Friend WithEvents cboCondBirthDayTo As System.Windows.Forms.ComboBox
    Friend WithEvents cboCondBirthDayFrom As System.Windows.Forms.ComboBox
    Friend WithEvents cboCondAgeTo As System.Windows.Forms.ComboBox
    Friend WithEvents cboCondAgeFrom As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' This field has the same name as the ToolTip type, so inside this class a bare ToolTip means
    ''' the field. The type itself has to be written with its namespace, as on this line.
    ''' </summary>
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents lblTitle_Address2 As System.Windows.Forms.Label
    Friend WithEvents lblTitle_Horoscope As System.Windows.Forms.Label
    Friend WithEvents lblTitle_ProductID As System.Windows.Forms.Label
    Friend WithEvents txtProductID As System.Windows.Forms.TextBox
    Friend WithEvents chkMediaDetail As System.Windows.Forms.CheckBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblOfficeFax As System.Windows.Forms.Label
    Friend WithEvents txtOfficeFax As System.Windows.Forms.TextBox
    Friend WithEvents chkOfficeFax As System.Windows.Forms.CheckBox
    Friend WithEvents lblTitle_Fax As System.Windows.Forms.Label
    Friend WithEvents txtFax As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Shows several months at once and draws its data from the calendar info object it is attached
    ''' to.
    ''' </summary>
    Private WithEvents umvmRecordCalender As Infragistics.Win.UltraWinSchedule.UltraMonthViewMulti
    ''' <summary>
    ''' UltraTabPageControl5 is Private, unlike the Friend controls around it. A tab page control
    ''' holds the child controls that show while its tab is selected.
    ''' </summary>
    Private WithEvents UltraTabPageControl5 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    ''' <summary>
    ''' UltraGroupBox1 and UltraGroupBox6 to UltraGroupBox9 are Private, while UltraGroupBox2 above
    ''' is Friend. In this class the numbers only tell the fields apart.
    ''' </summary>
    Private WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Private WithEvents UltraGroupBox6 As Infragistics.Win.Misc.UltraGroupBox
    Private WithEvents UltraGroupBox7 As Infragistics.Win.Misc.UltraGroupBox
    Private WithEvents UltraGroupBox8 As Infragistics.Win.Misc.UltraGroupBox
    Private WithEvents UltraGroupBox9 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblTitle_AddressLabel As System.Windows.Forms.Label
    Friend WithEvents cboAddressLabel As System.Windows.Forms.ComboBox
    Friend WithEvents btnForum As System.Windows.Forms.Button
    ''' <summary>
    ''' Each ToolStripMenuItem raises Click when chosen, but it appears in a menu only after it is
    ''' added to that menu's Items collection. A ToolStripItem belongs to one owner at a time, so
    ''' adding it to a second strip removes it from the first.
    ''' </summary>
    Friend WithEvents cnsCopyPaste As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmCut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmPaste As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The separator only draws a dividing line between items and carries no command of its own.
    ''' </summary>
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmAllSelect As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ugrMemberLabelPrint As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents ugrMemberMedia As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents btnMemoMail As System.Windows.Forms.Button
    ''' <summary>
    ''' Despite its cns prefix, cnsMemberNoteMail is a single ToolStripMenuItem, not a
    ''' ContextMenuStrip like cnsCopyPaste. It therefore exposes Click and DropDownItems rather than
    ''' Items.
    ''' </summary>
    Friend WithEvents cnsMemberNoteMail As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtCondAddress As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The enquete condition buttons are declared out of numeric order. Only the digit in each name
    ''' matches a button to the lblCondEnquete and chkCondEnquete fields of the same number; the
    ''' declaration position does not.
    ''' </summary>
    Friend WithEvents btnCondEnquete5 As System.Windows.Forms.Button
    Friend WithEvents btnCondEnquete4 As System.Windows.Forms.Button
    Friend WithEvents btnCondEnquete2 As System.Windows.Forms.Button
    Friend WithEvents btnCondEnquete1 As System.Windows.Forms.Button
    Friend WithEvents btnCondOccupation As System.Windows.Forms.Button
    Friend WithEvents btnCondEnquete3 As System.Windows.Forms.Button
    Friend WithEvents btnCondStatus As System.Windows.Forms.Button
    Friend WithEvents btnCondMedia As System.Windows.Forms.Button
    Friend WithEvents btnCondBloodType As System.Windows.Forms.Button
    Friend WithEvents btnCondPref As System.Windows.Forms.Button
    Friend WithEvents btnCondAnniversaryDay As System.Windows.Forms.Button
    Friend WithEvents btnCondAnniversaryMonth As System.Windows.Forms.Button
    Friend WithEvents btnCondHoroscope As System.Windows.Forms.Button
    Friend WithEvents btnCondSex As System.Windows.Forms.Button
    Friend WithEvents lblCondEnquete5 As System.Windows.Forms.Label
    Friend WithEvents lblCondEnquete4 As System.Windows.Forms.Label
    Friend WithEvents lblCondEnquete3 As System.Windows.Forms.Label
    Friend WithEvents lblCondEnquete2 As System.Windows.Forms.Label
    Friend WithEvents lblCondEnquete1 As System.Windows.Forms.Label
    Friend WithEvents lblCondMedia As System.Windows.Forms.Label
    Friend WithEvents lblCondOccupation As System.Windows.Forms.Label
    Friend WithEvents lblCondStatus As System.Windows.Forms.Label
    Friend WithEvents lblCondPref As System.Windows.Forms.Label
    Friend WithEvents lblCondBloodType As System.Windows.Forms.Label
    Friend WithEvents lblCondAnniversaryDay As System.Windows.Forms.Label
    Friend WithEvents lblCondAnniversaryMonth As System.Windows.Forms.Label
    Friend WithEvents lblCondHoroscope As System.Windows.Forms.Label
    Friend WithEvents lblCondSex As System.Windows.Forms.Label
    Friend WithEvents chkCondAnniversaryDay As System.Windows.Forms.CheckBox
    Friend WithEvents chkCondAnniversaryMonth As System.Windows.Forms.CheckBox
    Friend WithEvents chkCondAddress As System.Windows.Forms.CheckBox
    Friend WithEvents btnMemoReport As System.Windows.Forms.Button

    ''' <summary>
    ''' m_strGyo is Nothing until an array is assigned or created with ReDim. Reading Length before
    ''' then throws NullReferenceException, and ReDim without Preserve clears every element.
    ''' </summary>
    Private m_strGyo() As String
    ''' <summary>
    ''' m_cms is not declared WithEvents, so no Handles clause can target it. Its events must be
    ''' wired with AddHandler, and adding the same handler twice makes it run twice.
    ''' </summary>
    Private m_cms As System.Windows.Forms.ContextMenuStrip
    ''' <summary>
    ''' ArrayList is untyped, so items come back as Object and must be cast. The field is Nothing
    ''' until a list is created.
    ''' </summary>
    Private m_clsTodo As System.Collections.ArrayList
    ''' <summary>
    ''' m_clsNote is a separate ArrayList from m_clsTodo. A For Each over it with a typed loop
    ''' variable converts each item and throws InvalidCastException at the first item of another
    ''' type.
    ''' </summary>
    Private m_clsNote As System.Collections.ArrayList
    ''' <summary>
    ''' An enum field starts at the member whose value is 0 until it is set.
    ''' </summary>
    Private m_enmTab9Edit As ObdeVia.Rhythm.Shared.EnumDef.OpeMode
    ''' <summary>
    ''' m_intOpeMode is a plain Integer while m_enmTab9Edit uses the OpeMode enum. Under Option
    ''' Strict On, putting this Integer into an OpeMode field needs CType, and nothing checks that
    ''' the number matches a defined member.
    ''' </summary>
    Private m_intOpeMode As Integer

#Region "定数"
    ''' <summary>
    ''' A Const with no access modifier inside a class is Private. These tab numbers start at 1, not
    ''' 0.
    ''' </summary>
    Const cintTabBasic1 As Integer = 1
    ''' <summary>
    ''' The five tab numbers run consecutively from 1 to 5. Against a zero-based position, such as
    ''' an index in a tab collection, each is one higher: cintTabExtract, which is 4, matches
    ''' position 3.
    ''' </summary>
    Const cintTabBasic2 As Integer = 2
    Const cintTabHistory As Integer = 3
    Const cintTabExtract As Integer = 4
    Const cintTabConfig As Integer = 5
#End Region

#Region "変数"
    ''' <summary>
    ''' m_frmSplash is Nothing until assigned. A form shown with Show and then closed is disposed,
    ''' so showing the same instance again throws ObjectDisposedException, and a new instance must
    ''' be created.
    ''' </summary>
    Private m_frmSplash As frmSplashScreen

#End Region

#Region "Win32関連"
    ''' <summary>
    ''' Declares the Windows theme check in uxtheme.dll. The runtime supplies the body, so it stays
    ''' empty. Default Boolean marshaling reads the native 4-byte BOOL result. The function is
    ''' Shared, so it needs no form instance. It throws DllNotFoundException on a system without
    ''' uxtheme.dll.
    ''' </summary>
    <DllImport("uxtheme.dll", EntryPoint:="IsThemeActive")> _
    Public Shared Function IsThemeActive() As Boolean
    End Function
#End Region

End Class
