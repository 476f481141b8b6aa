#Region "Using directives"
Imports System.Reflection
#End Region ' Using directives

#Region "Documentation"
'  This file contains the assembly references for UltraWinGrid project.
'  It can be used to quickly identify the various references and supports
'  compilation of references into its own assembly.
#End Region ' Documentation

#Region "Assembly References"

Friend Class AssemblyRef

    Public Const BaseResourceName As String = "Infragistics.Win.UltraWinGrid.strings"

    ''' <summary>
    ''' Concatenated at compile time into each name below, so changing it renames all of them
    ''' together.
    ''' </summary>
    Private Const AssemblyPrefix As String = "Infragistics"

''' <summary>
''' Full strong names: binding by such a string requires the version, culture and public key
''' token to match the companion assembly exactly.
''' </summary>
Public Const Design As String = AssemblyPrefix + ".Win.UltraWinGrid.v6.2.Design, Version=6.2.20062.1056, Culture=neutral, PublicKeyToken=7dd5c3163f2cd0cb"
    Public Const FormulaBuilderDesign As String = AssemblyPrefix + ".Win.UltraWinCalcManager.v6.2.FormulaBuilder, Version=6.2.20062.1056, Culture=neutral, PublicKeyToken=7dd5c3163f2cd0cb"

    ''' <summary>
    ''' Currently equal to AssemblyName.
    ''' </summary>
    Friend Const BinderAssemblyName As String = AssemblyPrefix + ".Win.UltraWinGrid.v6.2"
    Friend Const AssemblyName As String = AssemblyPrefix + ".Win.UltraWinGrid.v6.2"
    Friend Const AssemblyProduct As String = AssemblyPrefix + ".Win.UltraWinGrid"
    Friend Const AssemblyDescriptionBase As String = "Infragistics UltraGrid control class library"
    Friend Const Configuration As String = "Release"
    Friend Const ProductTitleSuffix As String = ""

End Class
#End Region ' Assembly References
