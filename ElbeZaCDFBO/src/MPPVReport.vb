' Flattens the case's multi-payment present value calculation into a one-row DataTable named
' MPPVDetail for reporting. InitDetailRetTable defines the columns, and GetDetailData fills them
' from the CaseManager's MultiPaymentPresentValueBO with the amount, duration, probability, tax
' rates, interest assumptions and both present values. The three coded fields are turned into text
' through the CDFEnum types.
Imports System.Data
Imports ElbeZa.CDF.[Enum]

Public Class MPPVReport

#Region "Class Member Declarations"

    Private ParentBO_ As CaseManager

#End Region

#Region "Class Constructors"

    Friend Sub New(ByVal ParentBO As CaseManager)
        Me.ParentBO_ = ParentBO
    End Sub

#End Region

#Region "Retreival"

    ''' <summary>
    ''' Column names here must match the keys used in GetDetailData exactly, spelling included;
    ''' assigning to a name that is not defined throws an ArgumentException.
    ''' </summary>
    Private Function InitDetailRetTable() As DataTable
        Dim dtRet As New DataTable("MPPVDetail")

        With dtRet
            .Columns.Add("PaymentAmount", Type.GetType("System.Double"))
            .Columns.Add("PaymentType", Type.GetType("System.String"))
            ' Int16 column, so a payment duration above 32767 makes the assignment in
            ' GetDetailData throw.
            .Columns.Add("PaymentDuration", Type.GetType("System.Int16"))
            .Columns.Add("PaymentDurationType", Type.GetType("System.String"))
            .Columns.Add("ProbabilityContinuation", Type.GetType("System.Double"))
            .Columns.Add("PayableType", Type.GetType("System.String"))
            .Columns.Add("PayorMarginalFedTaxRate", Type.GetType("System.Double"))
            .Columns.Add("PayorMarginalStateTaxRate", Type.GetType("System.Double"))
            .Columns.Add("RecieverMarginalFedTaxRate", Type.GetType("System.Double"))
            .Columns.Add("RecieverMarginalStateTaxRate", Type.GetType("System.Double"))
            .Columns.Add("PayorPreTaxInterestRateAssumption", Type.GetType("System.Double"))
            .Columns.Add("RecieverPreTaxInterestRateAssumption", Type.GetType("System.Double"))
            .Columns.Add("PayorMultiPayPresentValue", Type.GetType("System.Double"))
            .Columns.Add("RecieverMultiPayPresentValue", Type.GetType("System.Double"))
        End With
        Return dtRet
    End Function

    Public Function GetDetailData() As DataTable
        Dim dtRet As DataTable = InitDetailRetTable()

        Dim lRow As DataRow
        Dim mppv As MultiPaymentPresentValue = Me.ParentBO_.MultiPaymentPresentValueBO
        lRow = dtRet.NewRow()
        lRow("PaymentAmount") = mppv.PaymentAmount
        ' Casting to the enum and calling ToString stores the member name; a code with no matching
        ' member is written as its number in text.
        lRow("PaymentType") = CType(mppv.PaymentType, CDFEnum.PaymentFrequency).ToString
        lRow("PaymentDuration") = mppv.PaymentDuration
        lRow("PaymentDurationType") = CType(mppv.PaymentDurationType, CDFEnum.PaymentDuration).ToString
        lRow("ProbabilityContinuation") = mppv.ProbabilityContinuation
        ' Unlike the two coded fields above, no ToString is called here; the String column turns
        ' the TaxType value into text when it is assigned.
        lRow("PayableType") = CType(mppv.PayableType, CDFEnum.TaxType)
        lRow("PayorMarginalFedTaxRate") = mppv.PayorMarginalFedTaxRate
        lRow("PayorMarginalStateTaxRate") = mppv.PayorMarginalStateTaxRate
        lRow("RecieverMarginalFedTaxRate") = mppv.RecieverMarginalFedTaxRate
        lRow("RecieverMarginalStateTaxRate") = mppv.RecieverMarginalStateTaxRate
        lRow("PayorPreTaxInterestRateAssumption") = mppv.PayorPreTaxInterestRateAssumption
        lRow("RecieverPreTaxInterestRateAssumption") = mppv.RecieverPreTaxInterestRateAssumption
        lRow("PayorMultiPayPresentValue") = mppv.PayorMultiPayPresentValue
        lRow("RecieverMultiPayPresentValue") = mppv.RecieverMultiPayPresentValue

        dtRet.Rows.Add(lRow)

        Return dtRet
    End Function
#End Region

End Class
