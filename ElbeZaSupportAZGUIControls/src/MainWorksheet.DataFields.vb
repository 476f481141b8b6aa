Imports ElbeZa.SupportAZ.BO
Imports ElbeZa.SupportAZ.Data
Imports ElbeZa.SupportAZ.Common
Imports ElbeZa.SupportAZ.CalcAmountCtl

Partial Public Class MainWorksheet
    Inherits System.Windows.Forms.UserControl
    Implements ISupportAZControl

    ''' <summary>
    ''' Data provider for this control instance; it stays Nothing until assigned, so any code using
    ''' it must run after that assignment.
    ''' </summary>
    Private moDataProvider_ As IDataProvider
    Private CaseManager_ As CaseManager

    ''' <summary>
    ''' Wife and husband business objects are kept in separate fields, and each starts as Nothing.
    ''' </summary>
    Private WifeInfoBO_ As WifeInfo
    Private HusbandInfoBO_ As HusbandInfo


    ''' <summary>
    ''' Petitioner data held as a DataTable, which is Nothing until assigned.
    ''' </summary>
    Private PetitionerDT_ As DataTable
End Class
