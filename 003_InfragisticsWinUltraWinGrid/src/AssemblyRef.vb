Imports System.Reflection

#Region " Design time App domain "

' Use one assembly for both design and runtime
Partial Friend Class AssemblyRef
	' Moved this constant here so we'll get a compile error if 
	' design time assembly is not loaded in the designer itself.
	Public Const Design As String = "Pelvalio.Win.v8.1.Design, " & _
		"Version=8.1.20081.1000, " & _
		"Culture=neutral, " & _
		"PublicKeyToken=7dd5c3163f2cd0cb"
	''' <summary>
	''' Version, culture and key token must match the deployed formula-builder assembly exactly,
	''' or loading it by this full name fails.
	''' </summary>
	Public Const FormulaBuilderDesign As String = "Pelvalio.Win.UltraWinCalcManager.v8.1.FormulaBuilder, " & _
		"Version=8.1.20081.1000, " & _
		"Culture=neutral, " & _
		"PublicKeyToken=7dd5c3163f2cd0cb"
End Class

#End Region ' Design time App domain
