' A Windows Forms user control that shows one case's financial statements section and keeps it
' two-way data-bound to the case's statements business object. The constructor looks up the data
' provider plugin and keeps its case manager. Load fills the lookup combo boxes from provider
' tables. Setting IsControlActive to True calls RefreshControl, which rebinds every field to the
' current statements object and then resets the end-note button images. The two signature-date
' pickers bind only their checkbox; Format and Parse handlers on those bindings move the date
' between the picker and the object's string date. Each end-note button opens a modal end-note
' form keyed by the button's name with underscores turned into dots.
#Region "Imports"

Imports ElbeZa.SupportNY.BO
Imports ElbeZa.SupportNY.Data
Imports System.Windows.Forms
Imports ElbeZa.SupportNY.CalcAmountCtl
Imports System.Drawing
Imports ElbeZa.SupportNY.NumericCtl.frmNumericInput

#End Region

Namespace Controls

    ''' <summary>
    ''' Holds no data of its own beyond the bound statements object; all reads and writes go through
    ''' the case manager's statements and end notes.
    ''' </summary>
    Public Class ucStatements

#Region "Constructor"
        ''' <summary>
        ''' Runs InitializeComponent first so the designer controls exist, then resolves the
        ''' provider by its registered plugin name.
        ''' </summary>
        Public Sub New()

            ' This call is required by the Windows Form Designer.
            InitializeComponent()

            If moDataProvider_ Is Nothing Then
                moDataProvider_ = ElbeZa.Registrar.Instance.GetPlugin("ElbeZa.SupportNY.Data.DataProvider")
            End If

            ' The case manager is kept once here; every later refresh reads the statements object
            ' from this same manager.
            CaseManager_ = moDataProvider_.CaseManager
        End Sub

#End Region

#Region "Private variables"
        Private CaseManager_ As CaseManager
        Private moDataProvider_ As ElbeZa.SupportNY.Data.IDataProvider
        ''' <summary>
        ''' Starts False, so nothing is bound until a host activates the control.
        ''' </summary>
        Private IsControlActive_ As Boolean = False
        ''' <summary>
        ''' Replaced on every MapScreenControls call; the date Format and Parse handlers read and
        ''' write whichever object is stored here at that moment.
        ''' </summary>
        Private StatementsBO_ As Statements
#End Region

#Region "Properties"
        Public Property IsControlActive() As Boolean
            Get
                Return IsControlActive_
            End Get
            Set(ByVal Value As Boolean)
                ' Each assignment of True rebinds and refreshes images, even if the control was
                ' already active; False only clears the flag and leaves the current bindings in
                ' place.
                IsControlActive_ = Value
                If IsControlActive_ Then
                    RefreshControl()

                End If
            End Set
        End Property
#End Region

#Region "Public Methods"
        ''' <summary>
        ''' Bindings are rebuilt before images are refreshed; the two steps do not depend on each
        ''' other's results.
        ''' </summary>
        Public Sub RefreshControl()

            MapScreenControls()
            SetImages()
        End Sub

#End Region

#Region "Private Methods"
        Private Sub MapScreenControls()

            ' Read again on each refresh so the controls follow whatever statements object the
            ' case manager exposes now.
            StatementsBO_ = CaseManager_.FinancesStatements

            With cboSupReq_A_Present

                ' Clearing first is required because Windows Forms throws when a second binding is
                ' added for the same control property, which would happen on the second refresh.
                .DataBindings.Clear()
                .DataBindings.Add("SelectedValue", StatementsBO_, "SupReq_A_PresentOption")
            End With

            With cboSupReq_A_Prior

                .DataBindings.Clear()
                .DataBindings.Add("SelectedValue", StatementsBO_, "SupReq_A_PriorOption")
            End With

            With uneSupReq_A_Present

                .DataBindings.Clear()
                ' Amount controls bind to the Amount property of a nested amount object, so each
                ' binding holds the amount instance taken at this moment; a replaced instance is
                ' only seen after the next refresh.
                .DataBindings.Add("Text", StatementsBO_.SupReq_A_PresentAmt, "Amount")
            End With

            With uneSupReq_A_Prior

                .DataBindings.Clear()
                .DataBindings.Add("Text", StatementsBO_.SupReq_A_PriorAmt, "Amount")
            End With

            With cboSupReq_A_PresentPayPeriod

                .DataBindings.Clear()
                .DataBindings.Add("SelectedValue", StatementsBO_, "SupReq_A_PresentPayPeriod")
            End With

            With cboSupReq_A_PriorPayPeriod

                .DataBindings.Clear()
                .DataBindings.Add("SelectedValue", StatementsBO_, "SupReq_A_PriorPayPeriod")
            End With

            With txtSupReq_A_ExpFor

                .DataBindings.Clear()
                .DataBindings.Add("Text", StatementsBO_, "SupReq_A_Expenses")
            End With

            With cboSupReq_A_Payments

                .DataBindings.Clear()
                .DataBindings.Add("SelectedValue", StatementsBO_, "SupReq_A_PaymentOption")
            End With

            With chkSupReq_A_arrears

                .DataBindings.Clear()
                ' The arrears checkbox and the arrears amount are bound separately; nothing here
                ' enables or clears the amount based on the checkbox.
                .DataBindings.Add("Checked", StatementsBO_, "HasArrears")
            End With

            With uneSupReq_A_Arrears

                .DataBindings.Clear()
                .DataBindings.Add("Text", StatementsBO_.ArrearsAmt, "Amount")
            End With

            With uneSupReq_B_Support

                .DataBindings.Clear()
                .DataBindings.Add("Text", StatementsBO_.SupReq_B_ChildSupAmt, "Amount")
            End With

            With cboSupReq_B_SupportPayPeriod

                .DataBindings.Clear()
                .DataBindings.Add("SelectedValue", StatementsBO_, "SupReq_B_ChildSupPayPeriod")
            End With

            With uneSupReq_B_TotalForChildren

                .DataBindings.Clear()
                .DataBindings.Add("Text", StatementsBO_.SupReq_B_TotalForChildren, "Amount")
            End With

            With uneSupReq_C_SelfSupAmt

                .DataBindings.Clear()
                .DataBindings.Add("Text", StatementsBO_.SupReq_C_SelfSupAmt, "Amount")
            End With

            With cboSupReq_C_SelfSupOption

                .DataBindings.Clear()
                .DataBindings.Add("SelectedValue", StatementsBO_, "SupReq_C_SelfSupPayPeriod")
            End With

            With cboSupReq_D_DayOption

                .DataBindings.Clear()
                .DataBindings.Add("SelectedValue", StatementsBO_, "SupReq_D_DayOption")
            End With

            With txtSupReq_D_Desc

                .DataBindings.Clear()
                .DataBindings.Add("Text", StatementsBO_, "SupReq_D_DayDesc")
            End With

            With uneCounselFee_A_Disbursement

                .DataBindings.Clear()
                .DataBindings.Add("Text", StatementsBO_.CounselFee_A_Disbursement, "Amount")
            End With

            With uneCounselFee_B_PaidAmt

                .DataBindings.Clear()
                .DataBindings.Add("Text", StatementsBO_.CounselFee_B_AmtPaid, "Amount")

            End With

            With txtCounselFee_B_Desc

                .DataBindings.Clear()
                .DataBindings.Add("Text", StatementsBO_, "CounselFee_B_Desc")
            End With

            With chkCounselFee_C_HasAgreement

                .DataBindings.Clear()
                .DataBindings.Add("Checked", StatementsBO_, "CounselFee_C_HasAgreement")
            End With

            With uneAccountantFee_A_Amt

                .DataBindings.Clear()
                .DataBindings.Add("Text", StatementsBO_.AccountantFee_A_Amt, "Amount")
            End With
            With txtAccountantFee_A_Desc

                .DataBindings.Clear()
                .DataBindings.Add("Text", StatementsBO_, "AccountantFee_A_Desc")
            End With

            With uneAccountantFee_B_Amt

                .DataBindings.Clear()
                .DataBindings.Add("Text", StatementsBO_.AccountantFee_B_Amt, "Amount")
            End With
            With txtAccountantFee_B_Desc

                .DataBindings.Clear()
                .DataBindings.Add("Text", StatementsBO_, "AccountantFee_B_Desc")
            End With

            With txtAccountantFee_C_Desc

                .DataBindings.Clear()
                .DataBindings.Add("Text", StatementsBO_, "AccountantFee_C_Desc")
            End With

            With txtAccountantFee_D_Desc

                .DataBindings.Clear()
                .DataBindings.Add("Text", StatementsBO_, "AccountantFee_D_Desc")
            End With

            With txtOtherData

                .DataBindings.Clear()
                .DataBindings.Add("Text", StatementsBO_, "OtherDataDesc")
            End With

            With uneNumOfAttachedPages

                .DataBindings.Clear()
                ' Unlike the money fields, the page count binds straight to a property of the
                ' statements object rather than to a nested amount.
                .DataBindings.Add("Text", StatementsBO_, "NumOfAttachedPages")
            End With

            With dtpDeponentSignDate
                .DataBindings.Clear()
                ' Only the picker's Checked state is bound, to the Exists flag; the binding is
                ' kept in a WithEvents field so its Format and Parse handlers move the actual
                ' date.
                dtDeponentSignDtCheckBinder = New Binding("Checked", StatementsBO_, "DeponentSignDateExists")
                .DataBindings.Add(dtDeponentSignDtCheckBinder)
            End With
            With dtpAttorneySignDate
                .DataBindings.Clear()
                dtAttorneySignDtCheckBinder = New Binding("Checked", StatementsBO_, "AttorneySignDateExists")
                .DataBindings.Add(dtAttorneySignDtCheckBinder)
            End With

            With txtNotes
                .DataBindings.Clear()
                .DataBindings.Add("Text", StatementsBO_, "Notes")
            End With
        End Sub

        Private WithEvents dtDeponentSignDtCheckBinder As Binding
        ''' <summary>
        ''' Format fires when the binding pushes the Exists flag into the picker; as a side effect
        ''' it loads the stored date into the picker, and e.Value is left alone, so Checked still
        ''' receives the flag.
        ''' </summary>
        Private Sub dtDeponentSignDtCheckBinder_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtDeponentSignDtCheckBinder.Format
            If StatementsBO_.DeponentSignDateExists Then
                ' The stored date is a string; CDate converts it using the current culture.
                dtpDeponentSignDate.Value = CDate(StatementsBO_.DeponentSignDate)
            Else
                'Default value of the date time picker
                dtpDeponentSignDate.Value = DateTime.Today.ToShortDateString
            End If
        End Sub

        ''' <summary>
        ''' Parse fires when the picker's Checked value is written back to the Exists flag; the date
        ''' is written at the same time as a short date string, and an unchecked picker stores the
        ''' short string of DateTime.MinValue.
        ''' </summary>
        Private Sub dtDeponentSignDtCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtDeponentSignDtCheckBinder.Parse
            If dtpDeponentSignDate.Checked Then
                StatementsBO_.DeponentSignDate = dtpDeponentSignDate.Value.ToShortDateString
            Else
                StatementsBO_.DeponentSignDate = DateTime.MinValue.ToShortDateString
            End If
        End Sub

        Private WithEvents dtAttorneySignDtCheckBinder As Binding
        ''' <summary>
        ''' Same pattern as the deponent date: the flag drives Checked and the handler loads the
        ''' stored string date, or today when the flag is False.
        ''' </summary>
        Private Sub dtAttorneySignDtCheckBinder_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtAttorneySignDtCheckBinder.Format
            If StatementsBO_.AttorneySignDateExists Then
                dtpAttorneySignDate.Value = CDate(StatementsBO_.AttorneySignDate)
            Else
                'Default value of the date time picker
                dtpAttorneySignDate.Value = DateTime.Today.ToShortDateString
            End If
        End Sub

        ''' <summary>
        ''' Mirrors the deponent Parse handler, storing the picker date or the DateTime.MinValue
        ''' short string depending on the checkbox.
        ''' </summary>
        Private Sub dtAttorneySignDtCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtAttorneySignDtCheckBinder.Parse
            If dtpAttorneySignDate.Checked Then
                StatementsBO_.AttorneySignDate = dtpAttorneySignDate.Value.ToShortDateString
            Else
                StatementsBO_.AttorneySignDate = DateTime.MinValue.ToShortDateString
            End If
        End Sub

        ''' <summary>
        ''' One call per end-note button; this list and the Handles list on OnButtonClick name the
        ''' same twelve buttons and must stay in step.
        ''' </summary>
        Private Sub SetImages()

            RefreshButtonImage(btnSupReq_A_Arrears_EN)
            RefreshButtonImage(btnSupReq_B_Support_EN)
            RefreshButtonImage(btnSupReq_B_TotalForChildren_EN)
            RefreshButtonImage(btnSupReq_C_SelfSup_EN)
            RefreshButtonImage(btnSupReq_D_Day_EN)
            RefreshButtonImage(btnCounselFee_A_EN)
            RefreshButtonImage(btnCounselFee_B_EN)
            RefreshButtonImage(btnCounselFee_C_EN)
            RefreshButtonImage(btnAccountantFee_A_EN)
            RefreshButtonImage(btnAccountantFee_B_EN)
            RefreshButtonImage(btnAccountantFee_C_EN)
            RefreshButtonImage(btnAccountantFee_D_EN)
        End Sub

        Private Sub OnButtonClick(ByVal sender As Object, ByVal e As System.EventArgs) _
                                   Handles btnSupReq_A_Arrears_EN.Click, btnSupReq_B_Support_EN.Click, _
                                           btnSupReq_B_TotalForChildren_EN.Click, btnSupReq_C_SelfSup_EN.Click, _
                                           btnSupReq_D_Day_EN.Click, btnCounselFee_A_EN.Click, _
                                           btnCounselFee_B_EN.Click, btnCounselFee_C_EN.Click, _
                                           btnAccountantFee_A_EN.Click, btnAccountantFee_B_EN.Click, _
                                           btnAccountantFee_C_EN.Click, btnAccountantFee_D_EN.Click

            ' Every event in the Handles list comes from a Button, so the direct cast holds; the
            ' button's name is what identifies the end note.
            Dim btnEndNote As Button = CType(sender, Button)
            AddEditEndNote(btnEndNote.Name.ToString, btnEndNote)
        End Sub

        ''' <summary>
        ''' The end-note key is the button name with underscores replaced by dots, for example
        ''' btnCounselFee_A_EN becomes btnCounselFee.A.EN; RefreshButtonImage builds the key the
        ''' same way, so both must change together.
        ''' </summary>
        Private Sub AddEditEndNote(ByVal Name As String, ByVal btn As Button)
            Dim sName As String
            Dim GUIEndNote As frmEndNote
            Dim Disp As DialogResult

            Try
                sName = Name.Replace("_", ".")
                GUIEndNote = New frmEndNote
                With GUIEndNote
                    'initialize the form
                    .init(sName)
                    'Show the form as MODAL
                    Disp = .ShowDialog()
                    ' Only an OK result refreshes the image; any other result leaves the button as
                    ' it was, since the end-note form handles its own saving.
                    If Disp = DialogResult.OK Then
                        RefreshButtonImage(btn)
                    Else
                        'Just do not do anything, since everything is Controlled by
                        'the child form
                    End If
                End With
            Catch ex As Exception
                ' Any exception from building, initialising or showing the end-note form is
                ' reported in a message box instead of propagating to the caller.
                MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
            Finally
                ' A form shown with ShowDialog is not disposed when it closes, so it is disposed
                ' here whether or not an error occurred.
                If GUIEndNote IsNot Nothing Then GUIEndNote.Dispose()

            End Try

        End Sub

        Private Sub RefreshButtonImage(ByVal btn As Button)

            Dim sName As String = btn.Name.Replace("_", ".")

            ' A note counts as present only if it has text after trimming, so a whitespace-only
            ' note still shows the new-note image.
            If CaseManager_.EndNotes.GetNote(sName).Trim.Length > 0 Then
                btn.Image = Registrar.Instance.GetImage("imgEndNoteEdit")
            Else
                btn.Image = Registrar.Instance.GetImage("imgEndNoteNew")
            End If
        End Sub

        ''' <summary>
        ''' The provider table becomes the data source, with Description shown and the ID column as
        ''' the value, so the SelectedValue bindings store that ID; when the provider returns
        ''' Nothing the combo is left unfilled.
        ''' </summary>
        Private Sub LoadPresentFinancialsTypeCombo(ByVal combo As ComboBox)

            Dim dt As DataTable = moDataProvider_.GetFinancialsTypeList

            If Not dt Is Nothing Then

                combo.DataSource() = dt

                With combo

                    .DisplayMember = "Description"
                    .ValueMember = "FinancialsTypeID"

                End With

            End If
        End Sub

        ''' <summary>
        ''' Same as the present-type loader, but the table and value column come from the prior
        ''' financials type list.
        ''' </summary>
        Private Sub LoadPriorFinancialsTypeCombo(ByVal combo As ComboBox)

            Dim dt As DataTable = moDataProvider_.GetPriorFinancialsTypeList

            If Not dt Is Nothing Then

                combo.DataSource() = dt

                With combo

                    .DisplayMember = "Description"
                    .ValueMember = "PriorFinancialsTypeID"

                End With

            End If

        End Sub

        ''' <summary>
        ''' Shared by the five pay-period combos; each call fetches the list from the provider again
        ''' and binds the returned table.
        ''' </summary>
        Private Sub LoadPayPeriodTypeCombo(ByVal combo As ComboBox)

            Dim dt As DataTable = moDataProvider_.GetFinancialsStPayPeriodTypeList

            If Not dt Is Nothing Then

                combo.DataSource() = dt

                With combo

                    .DisplayMember = "Description"
                    .ValueMember = "FinancialsStPayPeriodTypeID"

                End With

            End If
        End Sub

        ''' <summary>
        ''' Unlike the other loaders this one takes no parameter and always fills the payments
        ''' combo.
        ''' </summary>
        Private Sub LoadPaymentMadeTypeCombo()

            Dim dt As DataTable = moDataProvider_.GetPaymentMadeTypeList

            If Not dt Is Nothing Then

                cboSupReq_A_Payments.DataSource() = dt

                With cboSupReq_A_Payments

                    .DisplayMember = "Description"
                    .ValueMember = "PaymentMadeTypeID"

                End With

            End If

        End Sub
#End Region

        ''' <summary>
        ''' Lookup lists are loaded once when the control loads; MapScreenControls later binds
        ''' SelectedValue on these combos to the ID columns set here.
        ''' </summary>
        Private Sub ucStatements_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

            LoadPresentFinancialsTypeCombo(Me.cboSupReq_A_Present)
            LoadPriorFinancialsTypeCombo(Me.cboSupReq_A_Prior)

            LoadPayPeriodTypeCombo(Me.cboSupReq_A_PresentPayPeriod)
            LoadPayPeriodTypeCombo(Me.cboSupReq_A_PriorPayPeriod)
            LoadPayPeriodTypeCombo(Me.cboSupReq_B_SupportPayPeriod)
            LoadPayPeriodTypeCombo(Me.cboSupReq_C_SelfSupOption)
            LoadPayPeriodTypeCombo(Me.cboSupReq_D_DayOption)

            LoadPaymentMadeTypeCombo()

        End Sub

        ''' <summary>
        ''' Covers the numeric entry controls for amounts and the attached page count, so focusing
        ''' any of them selects its whole text.
        ''' </summary>
        Private Sub Amt_OnFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles uneCounselFee_B_PaidAmt.GotFocus, uneNumOfAttachedPages.GotFocus, _
                                                                                            uneCounselFee_A_Disbursement.GotFocus, uneAccountantFee_A_Amt.GotFocus, _
                                                                                            uneAccountantFee_B_Amt.GotFocus, uneSupReq_B_Support.GotFocus, _
                                                                                            uneSupReq_B_TotalForChildren.GotFocus, _
                                                                                            uneSupReq_A_Arrears.GotFocus, uneSupReq_C_SelfSupAmt.GotFocus, _
                                                                                                    uneSupReq_A_Prior.GotFocus, uneSupReq_A_Present.GotFocus


            ' Called late-bound on the sender, so it resolves at run time on whichever control
            ' raised GotFocus; typing then replaces the existing value instead of appending to it.
            sender.SelectAll()
        End Sub

        ''' <summary>
        ''' Entering the group box has no effect; the handler body is empty.
        ''' </summary>
        Private Sub grpBasicInfo_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grpBasicInfo.Enter

        End Sub

    End Class
End Namespace
