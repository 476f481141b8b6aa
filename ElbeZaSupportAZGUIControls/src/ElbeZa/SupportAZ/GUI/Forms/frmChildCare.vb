' Shows one worksheet's child care figures side by side for the father and the mother, plus the
' common totals, by binding screen controls to business objects taken from the worksheet passed to
' the constructor. The constructor only stores references, and binding happens on Load: the father
' column, then the mother column, then the common column. Per-parent amount controls get their
' child care sub-objects through their own MapScreenControls, while the net cost, tax credit and
' common fields are bound directly to object properties. The common object's tax credit flag
' decides whether both tax credit fields are editable, both at load and whenever the check box
' changes.
Imports ElbeZa.SupportAZ.GUI.Controls
Namespace Global.ElbeZa.SupportAZ.GUI.Forms
Public Class frmChildCare

#Region "BO properties"
    Private WithEvents WorksheetBO_ As BO.Worksheet
    Private WithEvents FatherBO_ As BO.Party
    Private WithEvents MotherBO_ As BO.Party
    ''' <summary>
    ''' These two are filled during Load from the parent objects, not in the constructor, so they
    ''' are Nothing until the form has loaded.
    ''' </summary>
    Private WithEvents FatherChildCareBO_ As BO.ChildCare
    Private WithEvents MotherChildCareBO_ As BO.ChildCare
    Private WSCommonBO_ As BO.WSCommon
    Private TotalNumOfChidren_ As Int32
#End Region

    ''' <summary>
    ''' WorksheetBO must not be Nothing, because its Husband, Wife and WSCommon members are read
    ''' here at once; the husband becomes the father column and the wife the mother column.
    ''' </summary>
    Public Sub New(ByVal WorksheetBO As BO.Worksheet, ByVal TotalNumOfChidren As Int32)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        WorksheetBO_ = WorksheetBO
        Me.FatherBO_ = WorksheetBO.Husband
        Me.MotherBO_ = WorksheetBO.Wife
        WSCommonBO_ = WorksheetBO.WSCommon
        TotalNumOfChidren_ = TotalNumOfChidren
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

#Region "FORM LOAD/REFRESH"

    Private Sub frmChildCare_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MapScreenControls()
    End Sub

    ''' <summary>
    ''' Both parent columns bind on their own. The common column comes last, and within it the tax
    ''' credit colouring is applied from the flag after the check box has been bound.
    ''' </summary>
    Private Sub MapScreenControls()
        MapCol1Controls()
        MapCol2Controls()
        MapComControls()
    End Sub

#End Region

#Region "DATA BINDING"

    Private Sub MapCol1Controls()
        ' The child care object is read again from the parent each time the column is mapped, so
        ' the bindings follow the parent's current ChildCare.
        FatherChildCareBO_ = FatherBO_.ChildCare
        Dim FatherChildCareBO As BO.ChildCare = Me.FatherChildCareBO_

        Me.uccMed_De_Ve_F.MapScreenControls(FatherChildCareBO.Med_Vis_Den_ChildCareCost)
        Me.uccChildCareCost_Monthly_F.MapScreenControls(FatherChildCareBO.ChildCareCost)
        Me.uccEduExpenses_F.MapScreenControls(FatherChildCareBO.EducationExp)
        Me.uccExtradChildExp_F.MapScreenControls(FatherChildCareBO.ExtraordinaryExp)

        ' This clears only the local variable. The field still holds the object that the bindings
        ' below use.
        FatherChildCareBO = Nothing

        With uneNetChildCareCost_F
            ' Without this Clear, a second mapping would fail, because DataBindings.Add throws if
            ' the control's Text property is already bound.
            .DataBindings.Clear()
            ' With formatting off and OnPropertyChanged, every change to Text is written back to
            ' NetChildCareCost at once instead of waiting for validation.
            .DataBindings.Add("Text", FatherChildCareBO_, "NetChildCareCost", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uneChildCareCostTaxCredit_F
            .DataBindings.Clear()
            .DataBindings.Add("Text", FatherChildCareBO_, "TaxCredit", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
    End Sub

    Private Sub MapCol2Controls()
        MotherChildCareBO_ = MotherBO_.ChildCare
        Dim MotherChildCareBO As BO.ChildCare
        MotherChildCareBO = Me.MotherChildCareBO_

        Me.uccMed_De_Ve_M.MapScreenControls(MotherChildCareBO.Med_Vis_Den_ChildCareCost)
        Me.uccChildCareCost_Monthly_M.MapScreenControls(MotherChildCareBO.ChildCareCost)
        Me.uccEduExpenses_M.MapScreenControls(MotherChildCareBO.EducationExp)
        Me.uccExtradChildExp_M.MapScreenControls(MotherChildCareBO.ExtraordinaryExp)

        MotherChildCareBO = Nothing

        With uneNetChildCareCost_M
            .DataBindings.Clear()
            .DataBindings.Add("Text", MotherChildCareBO_, "NetChildCareCost", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uneChildCareCostTaxCredit_M
            .DataBindings.Clear()
            .DataBindings.Add("Text", MotherChildCareBO_, "TaxCredit", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
    End Sub

    Private Sub MapComControls()
        With uneMed_De_Ve_Com
            .DataBindings.Clear()
            ' The four common totals bind to the worksheet's WSCommon as it is read at this
            ' moment. The check box below binds to the object cached by the constructor.
            .DataBindings.Add("Text", WorksheetBO_.WSCommon, "ComMedicalSupport", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uneNetChildCareCost_Com
            .DataBindings.Clear()
            .DataBindings.Add("Text", WorksheetBO_.WSCommon, "ComNetChildCareCosts", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uneEduExpenses_Com
            .DataBindings.Clear()
            .DataBindings.Add("Text", WorksheetBO_.WSCommon, "ComEducationExpenses", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uneExtradChildExp_Com
            .DataBindings.Clear()
            .DataBindings.Add("Text", WorksheetBO_.WSCommon, "ComExtraordinaryChildExpenses", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.chkChildTaxCreditCalc
            .DataBindings.Clear()
            ' This binding writes ChildTaxCreditFlag back as soon as the box is toggled.
            .DataBindings.Add("Checked", WSCommonBO_, "ChildTaxCreditFlag", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        TaxCreditChekStatus()

        With lblEPMessage
            ' Equal parenting only shows or hides the message. The net child care cost fields stay
            ' bound either way.
            If WorksheetBO_.BasicInfo.ISEqualParenting Then
                lblEPMessage.Visible = True
                lblEPMessage.Text = "Net Childcare Costs Is not allowed due to equal parenting"
            Else
                lblEPMessage.Visible = False
                lblEPMessage.Text = ""
            End If
        End With

    End Sub

#End Region

    ''' <summary>
    ''' Flag False leaves both tax credit fields enabled with black text on white. Flag True
    ''' disables them and paints them red with white text. BackColorDisabled is set as well, so the
    ''' red still shows while the field is disabled.
    ''' </summary>
    Private Sub TaxCreditChekStatus()
        If Not WSCommonBO_.ChildTaxCreditFlag Then
            With Me.uneChildCareCostTaxCredit_F.Appearance
                .BackColor = System.Drawing.Color.White
                .BackColorDisabled = System.Drawing.Color.White
                .ForeColor = System.Drawing.Color.Black
                Me.uneChildCareCostTaxCredit_F.Enabled = True
            End With

            With Me.uneChildCareCostTaxCredit_M.Appearance
                .BackColor = System.Drawing.Color.White
                .BackColorDisabled = System.Drawing.Color.White
                .ForeColor = System.Drawing.Color.Black
                Me.uneChildCareCostTaxCredit_M.Enabled = True
            End With
        Else
            With Me.uneChildCareCostTaxCredit_F.Appearance
                .BackColor = System.Drawing.Color.Red
                .BackColorDisabled = System.Drawing.Color.Red
                .ForeColor = System.Drawing.Color.White
                Me.uneChildCareCostTaxCredit_F.Enabled = False
            End With

            With Me.uneChildCareCostTaxCredit_M.Appearance
                .BackColor = System.Drawing.Color.Red
                .BackColorDisabled = System.Drawing.Color.Red
                .ForeColor = System.Drawing.Color.White
                Me.uneChildCareCostTaxCredit_M.Enabled = False
            End With

        End If
    End Sub

    ''' <summary>
    ''' This handler applies the same two styles as TaxCreditChekStatus, but it reads the check box
    ''' state instead of the stored flag.
    ''' </summary>
    Private Sub chkChildTaxCreditCalc_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkChildTaxCreditCalc.CheckedChanged
        If Not Me.chkChildTaxCreditCalc.Checked Then
            With Me.uneChildCareCostTaxCredit_F.Appearance
                .BackColor = System.Drawing.Color.White
                .BackColorDisabled = System.Drawing.Color.White
                .ForeColor = System.Drawing.Color.Black
                Me.uneChildCareCostTaxCredit_F.Enabled = True
            End With

            With Me.uneChildCareCostTaxCredit_M.Appearance
                .BackColor = System.Drawing.Color.White
                .BackColorDisabled = System.Drawing.Color.White
                .ForeColor = System.Drawing.Color.Black
                Me.uneChildCareCostTaxCredit_M.Enabled = True
            End With

        Else
            ' When the box is checked, the flag is also set here directly. When it is unchecked,
            ' the flag changes only through the Checked binding.
            WSCommonBO_.ChildTaxCreditFlag = True

            With Me.uneChildCareCostTaxCredit_F.Appearance
                .BackColor = System.Drawing.Color.Red
                .BackColorDisabled = System.Drawing.Color.Red
                .ForeColor = System.Drawing.Color.White
                Me.uneChildCareCostTaxCredit_F.Enabled = False
            End With

            With Me.uneChildCareCostTaxCredit_M.Appearance
                .BackColor = System.Drawing.Color.Red
                .BackColorDisabled = System.Drawing.Color.Red
                .ForeColor = System.Drawing.Color.White
                Me.uneChildCareCostTaxCredit_M.Enabled = False
            End With

        End If
    End Sub

#Region "GOTFOCUS EVENTS"

    ''' <summary>
    ''' Selecting all text on focus lets a typed amount replace the old one instead of being added
    ''' to it.
    ''' </summary>
    Private Sub Amt_OnFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles uccMed_De_Ve_F.GotFocus, uccMed_De_Ve_M.GotFocus, _
        uccChildCareCost_Monthly_F.GotFocus, uccChildCareCost_Monthly_M.GotFocus, _
         uneChildCareCostTaxCredit_M.GotFocus, uneChildCareCostTaxCredit_F.GotFocus, _
         uccEduExpenses_F.GotFocus, uccEduExpenses_M.GotFocus, _
        uccExtradChildExp_F.GotFocus, uccExtradChildExp_M.GotFocus

        Try
            ' The call is late-bound on Object. If a sender has no SelectAll, the call fails at
            ' run time, and the empty Catch swallows that so a focus change never raises an error.
            sender.SelectAll()
        Catch ex As Exception
        End Try
    End Sub

#End Region

End Class
End Namespace
