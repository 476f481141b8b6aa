' Binds this control's text boxes to the other-attorney record of the current case, so what is
' shown and edited comes from that object. RefreshControl gets the data provider, takes the case
' manager's attorney object, then rebuilds every binding. It must run before the fields show any
' data. Name and contact fields bind to the attorney object itself, and the address fields bind to
' its Address object.
Imports ElbeZa.SupportNY.BO
Imports ElbeZa.SupportNY.Common
Imports ElbeZa.SupportNY.Common.Events
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors

Namespace Controls
Public Class ucOtherAttorney
    Implements ISupportNYControl

#Region " Data Members "
    Private moDataProvider_ As ElbeZa.SupportNY.Data.IDataProvider
    Private CaseManager_ As CaseManager

    Private WithEvents OtherAttBO_ As AttorneyInfo
#End Region

#Region " Implementation of ISupportNYControl "

    Public Sub RefreshControl() Implements ElbeZa.SupportNY.Common.ISupportNYControl.RefreshControl
        If moDataProvider_ Is Nothing Then
            ' The provider is looked up from the plugin registrar only once and then reused on
            ' later refreshes.
            moDataProvider_ = _
              CType(ElbeZa.Registrar.Instance().GetPlugin( _
                "ElbeZa.SupportNY.Data.DataProvider"), _
              ElbeZa.SupportNY.Data.IDataProvider)
        End If

        ' The case manager and attorney object are read again on every refresh, so each call
        ' rebinds to whatever attorney the case manager holds now.
        CaseManager_ = moDataProvider_.CaseManager()

        OtherAttBO_ = CaseManager_.OtherAttorneyBO

        MapScreenControls()
    End Sub
#End Region ' Implementation of ISupportNYControl 

#Region " Map screen controls "

    Private Sub MapScreenControls()

        With txtAttName
            ' Clearing first is needed because WinForms rejects a second binding to the same
            ' "Text" property, so a repeat refresh would otherwise throw.
            .DataBindings.Clear()
            .DataBindings.Add("Text", OtherAttBO_, "Name1")

        End With
        With txtFirmName
            .DataBindings.Clear()
            .DataBindings.Add("Text", OtherAttBO_, "Name2")

        End With
        With txtAttAdd1
            .DataBindings.Clear()
            ' Address is read once, here. If the attorney later holds a different Address object,
            ' these fields stay bound to the old one until the next refresh.
            .DataBindings.Add("Text", OtherAttBO_.Address, "Address1")

        End With
        With txtAttAdd2
            .DataBindings.Clear()
            .DataBindings.Add("Text", OtherAttBO_.Address, "Address2")

        End With
        With txtAttCity
            .DataBindings.Clear()
            .DataBindings.Add("Text", OtherAttBO_.Address, "City")

        End With
        With txtAttState
            .DataBindings.Clear()
            .DataBindings.Add("Text", OtherAttBO_.Address, "State")

        End With
        With mskAttZip

            .DataBindings.Clear()
            .DataBindings.Add("Text", OtherAttBO_.Address, "Zip")

        End With
        With txtAttPhone
            .DataBindings.Clear()
            .DataBindings.Add("Text", OtherAttBO_, "Phone")

        End With

        With txtAttFax
            .DataBindings.Clear()
            .DataBindings.Add("Text", OtherAttBO_, "Fax")

        End With

        With txtAttEmail
            .DataBindings.Clear()
            .DataBindings.Add("Text", OtherAttBO_, "Email")

        End With

        With txtFilieNum
            .DataBindings.Clear()
            .DataBindings.Add("Text", OtherAttBO_, "FileNum")

        End With
        With txtParaName
            .DataBindings.Clear()
            .DataBindings.Add("Text", OtherAttBO_, "Paralegal")

        End With
    End Sub

#End Region ' Map screen controls 


End Class
End Namespace
