' Declares two private WithEvents text box fields on the partial frmMain form, so Handles clauses
' can attach to their events.
Imports System.Data.OleDb

Imports ObdeVia.Rhythm.Shared

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

    Private WithEvents txtOwnerZipCode As System.Windows.Forms.TextBox
    Private WithEvents txtOfficeAddress2 As System.Windows.Forms.TextBox
#End Region


End Class
