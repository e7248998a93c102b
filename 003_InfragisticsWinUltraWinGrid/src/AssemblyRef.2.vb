' Holds compile-time constants for the grid assembly's name, product, description, build
' configuration and resource base name, plus the accepted assembly name prefixes; the partial
' class also holds design-time assembly references.
Imports System.Reflection
Imports System.Security.Permissions


Partial Friend Class AssemblyRef

	Public Const BaseResourceName As String = "Infragistics.Win.UltraWinGrid.strings"

	Private Const AssemblyPrefix As String = "Pelvalio"

	Friend Const BinderAssemblyName As String = "Pelvalio.Win.UltraWinGrid.v8.1"
	Friend Const AssemblyName As String = "Pelvalio.Win.UltraWinGrid.v8.1"
	Friend Const AssemblyProduct As String = "Pelvalio.Win.UltraWinGrid"
	Friend Const AssemblyDescriptionBase As String = "Infragistics UltraGrid control class library"
	Friend Const Configuration As String = "Release"
	Friend Const ProductTitleSuffix As String = ""

	''' <summary>
	''' Two accepted prefixes; the second one equals AssemblyPrefix.
	''' </summary>
	Friend Shared ReadOnly AllowedAssemblyPrefixes As String() = New String() {"Infragistics", "Pelvalio"}

End Class
