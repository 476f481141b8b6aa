' Produces the one-row header table shared by the calculator reports: the preparer from the case's
' default settings, the payor-versus-receiver caption, and the docket and file numbers.
' GetHeaderData builds the empty schema through InitHeaderRetTable, fills a single row from the
' CaseManager given to the constructor, and returns a new table on every call.
Imports System.Data

Public Class CalculatorsReportHeader

#Region "Class Member Declarations"

    Private ParentBO_ As CaseManager

#End Region

#Region "Constructor"

    Friend Sub New(ByVal ParentBO As CaseManager)
        Me.ParentBO_ = ParentBO
    End Sub
#End Region


#Region "Retreival"

    Public Function GetHeaderData() As DataTable

        Dim dtRetData As DataTable = InitHeaderRetTable()

        Dim lRowRetData As DataRow

        lRowRetData = dtRetData.NewRow()
        With Me.ParentBO_.DefaultSettingsBO
            lRowRetData("Preparer") = .Preparer
            ' The inner With rebinds the leading dot to the CaseManager itself, so .Payor,
            ' .Receiver, .DocketNum and .FileNum below are read from the case, not from the
            ' settings object.
            With Me.ParentBO_
                lRowRetData("PayorReceiverName") = Common.GetFormattedPayorReceiverName(.Payor.Name, .Receiver.Name)
                lRowRetData("DocketNum") = .DocketNum
                lRowRetData("FileNum") = .FileNum
            End With
        End With
        dtRetData.Rows.Add(lRowRetData)

        Return dtRetData
    End Function

#End Region

#Region "Initializers"
    Private Function InitHeaderRetTable() As DataTable
        Dim dtRet As New DataTable("CalculatorsHeader")
        With dtRet.Columns
            .Add("Preparer", Type.GetType("System.String"))
            .Add("PayorReceiverName", Type.GetType("System.String"))
            .Add("DocketNum", Type.GetType("System.String"))
            .Add("FileNum", Type.GetType("System.String"))
        End With
        Return dtRet
    End Function
#End Region

End Class
