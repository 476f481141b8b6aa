' Declares part of a Windows Forms user control that implements ISupportNYControl and keeps its
' labels, a fixed size pair, data provider and case manager references, and wife and husband info
' objects as fields.
Imports ElbeZa.SupportNY.Common
Imports ElbeZa.SupportNY.BO
Imports ElbeZa.SupportNY.CalcAmountCtl
Imports Infragistics.Win.UltraWinGrid
Imports ElbeZa.SupportNY.NumericCtl

Imports ElbeZa.SupportNY.GUI.CalcAmount
Imports ElbeZa.SupportNY.GUI.Common
Imports ElbeZa.SupportNY.Print
Namespace Controls
    <Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Public Class ucChildSupport
        Inherits System.Windows.Forms.UserControl
        Implements ISupportNYControl

#Region " Windows Form Designer generated code "

        ''' <summary>
        ''' Container that the Windows Forms designer pattern uses to track components for disposal.
        ''' </summary>
        Private components As System.ComponentModel.IContainer

        Friend WithEvents lblISBCSBelow600_ As System.Windows.Forms.Label
        Friend WithEvents lblAbovePowertLine_ As System.Windows.Forms.Label
        Friend WithEvents Label51 As System.Windows.Forms.Label

        ''' <summary>
        ''' Fixed 80 by 23 size pair, shared by every instance.
        ''' </summary>
        Private Const uneWidth As Integer = 80
        Private Const uneHeight As Integer = 23
        ''' <summary>
        ''' Both references start as Nothing until assigned.
        ''' </summary>
        Private moDataProvider_ As ElbeZa.SupportNY.Data.IDataProvider
        Private CaseManager_ As ElbeZa.SupportNY.BO.CaseManager

#End Region

        ''' <summary>
        ''' Per-instance business objects, Nothing until set.
        ''' </summary>
        Private WifeInfoBO_ As WifeInfo
        Private HusbandInfoBO_ As HusbandInfo


    End Class
End Namespace
