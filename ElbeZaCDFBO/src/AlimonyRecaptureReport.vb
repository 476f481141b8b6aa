Option Strict Off
Option Explicit On 
Imports ElbeZa.CDF.Enum

''' <summary>
''' Copies the case's alimony recapture figures into a one-row table for reporting.
''' </summary>
Public Class AlimonyRecaptureReport

    ''' <summary>
    ''' Set once by the constructor and read only in GetDetailData, which takes its
    ''' AlimonyRecaptureBO at call time.
    ''' </summary>
    Private ParentBO_ As CaseManager

    ''' <summary>
    ''' Friend, so only code in the same assembly can create this report; it keeps the CaseManager
    ''' it is given.
    ''' </summary>
    Friend Sub New(ByVal ParentBO As CaseManager)
        Me.ParentBO_ = ParentBO
    End Sub


    Private Function InitDetailRetTable() As DataTable

        ' Amounts use Int32 columns and rates use Double; a value assigned to a row is converted
        ' to its column's type, so the amounts are stored as whole numbers.
        Dim DetailDT As New DataTable("AlimonyRecaptureDetail")
        With DetailDT
            .Columns.Add("Y1ProposedPaymentAmount", System.Type.GetType("System.Int32"))
            .Columns.Add("Y2ProposedPaymentAmount", System.Type.GetType("System.Int32"))
            .Columns.Add("Y3ProposedPaymentAmount", System.Type.GetType("System.Int32"))
            .Columns.Add("PayorMarginalFedTaxRate", System.Type.GetType("System.Double"))
            .Columns.Add("PayorMarginalStateTaxRate", System.Type.GetType("System.Double"))
            ' Column names spell "Reciever", unlike the source properties. Renaming either
            ' side changes the table schema.
            .Columns.Add("RecieverMarginalFedTaxRate", System.Type.GetType("System.Double"))
            .Columns.Add("RecieverMarginalStateTaxRate", System.Type.GetType("System.Double"))
            ' This is the only text column; every other column in this table is numeric.
            .Columns.Add("AlimonyRecaptureApplicable", System.Type.GetType("System.String"))
            .Columns.Add("Y2RecaptureAmount", System.Type.GetType("System.Int32"))
            .Columns.Add("Y3RecaptureAmount", System.Type.GetType("System.Int32"))
            .Columns.Add("TotalRecaptureAmount", System.Type.GetType("System.Int32"))
            .Columns.Add("EstimatedTaxPaymentByPayor", System.Type.GetType("System.Int32"))
            .Columns.Add("EstimatedTaxPaymentByReceiver", System.Type.GetType("System.Int32"))
        End With

        ' Returns the table with columns only; GetDetailData adds the single row.
        Return DetailDT

    End Function


    ''' <summary>
    ''' Builds a new table on every call, so the returned table does not follow later changes to
    ''' AlimonyRecaptureBO.
    ''' </summary>
    Public Function GetDetailData() As DataTable

        Dim DetailDT As DataTable = InitDetailRetTable()
        ' NewRow gives a row with this table's columns, but the row is not part of the table until
        ' Rows.Add below.
        Dim DetailDR As DataRow = DetailDT.NewRow()

        ' Each property is read once here, so the row is a snapshot of the recapture values at the
        ' moment of the call.
        With ParentBO_.AlimonyRecaptureBO
            DetailDR("Y1ProposedPaymentAmount") = .Y1ProposedPaymentAmount
            DetailDR("Y2ProposedPaymentAmount") = .Y2ProposedPaymentAmount
            DetailDR("Y3ProposedPaymentAmount") = .Y3ProposedPaymentAmount
            DetailDR("PayorMarginalFedTaxRate") = .PayorMarginalFedTaxRate
            DetailDR("PayorMarginalStateTaxRate") = .PayorMarginalStateTaxRate
            DetailDR("RecieverMarginalFedTaxRate") = .ReceiverMarginalFedTaxRate
            DetailDR("RecieverMarginalStateTaxRate") = .ReceiverMarginalStateTaxRate
            DetailDR("AlimonyRecaptureApplicable") = .AlimonyRecaptureApplicable
            DetailDR("Y2RecaptureAmount") = .Y2RecaptureAmount
            DetailDR("Y3RecaptureAmount") = .Y3RecaptureAmount
            DetailDR("TotalRecaptureAmount") = .TotalRecaptureAmount
            DetailDR("EstimatedTaxPaymentByPayor") = .EstimatedTaxPaymentByPayor
            DetailDR("EstimatedTaxPaymentByReceiver") = .EstimatedTaxPaymentByReceiver

        End With

        ' The returned table always holds exactly one row.
        DetailDT.Rows.Add(DetailDR)
        Return DetailDT
    End Function
End Class
