' Binds this screen's text boxes, masked zip boxes and paired yes/no check boxes to the case's
' Part B business object and to the defendant's and plaintiff's employer records. All of these
' come from the case manager that a data-provider plugin supplies. RefreshControl is the entry
' point: it rebuilds every binding and then sets the end-note button images, and both steps stop
' early when no case manager is loaded. Each end-note button's name, with underscores turned into
' dots, is the key used to read and edit its note, so renaming a button changes which note it
' shows.
Imports ElbeZa.CIS.BO
Imports ElbeZa.CIS.GUI.Common
Imports ElbeZa.Plugin
Imports ElbeZa.Registrar

Namespace Controls
Public Class PartB
    Implements ICISControl

  ''' <summary>
  ''' Resolved once in the constructor. Each refresh then reads the provider's current CaseManager,
  ''' so a case loaded after construction is picked up on the next refresh.
  ''' </summary>
  Private moDataProvider_ As Data.IDataProvider


#Region "Properties"

  ''' <summary>
  ''' Replaced on every refresh with the case manager's current Part B object, which the text boxes
  ''' and yes/no pairs bind to.
  ''' </summary>
  Private WithEvents PartB_BO_ As ElbeZa.CIS.BO.PartB
  Private CaseManager_ As CaseManager
  Private WithEvents DefendantInfoBO_ As DefendantInfo
  Private WithEvents PlaintiffInfoBO_ As PlaintiffInfo


#End Region

#Region "Methods"

  Public Sub New()

    ' This call is required by the Windows Form Designer.
    InitializeComponent()

    ' Add any initialization after the InitializeComponent() call.
    If moDataProvider_ Is Nothing Then
      moDataProvider_ = ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.CIS.Data.DataProvider")
    End If

  End Sub

  ''' <summary>
  ''' Order matters: MapScreenControls assigns CaseManager_, and SetImages reads it.
  ''' </summary>
  Public Sub RefreshControl() Implements ICISControl.RefreshControl
    MapScreenControls()
    SetImages()
  End Sub

  Private Sub MapScreenControls()
    CaseManager_ = Me.moDataProvider_.CaseManager

    ' With no case loaded this returns before clearing anything, so the controls keep whatever
    ' bindings an earlier refresh gave them.
    If CaseManager_ Is Nothing Then Return

    PartB_BO_ = CaseManager_.PartB

    With txtNotes
      ' Clearing first is needed because WinForms throws when a second binding targets the same
      ' control property, and refresh runs repeatedly.
      .DataBindings.Clear()
      .DataBindings.Add("Text", PartB_BO_, "Notes")
    End With

    MapDefendantEmployerInfo()
    MapPlaintiffEmployerInfo()
    MapInsuranceTypes()

    ' Each call receives the YesNo object held by PartB_BO_ at this moment, so a later refresh is
    ' needed if Part B swaps that object.
    MapYesNoControl(chkInsAvailYes, chkInsAvailNo, PartB_BO_.InsAvailable)
    MapYesNoControl(chkInsObtainedYes, chkInsObtainedNo, PartB_BO_.InsObtained)
    MapYesNoControl(chkLitigantFiledYes, chkLitigantFiledNo, PartB_BO_.LitigantFiled)


  End Sub

  Private Sub MapDefendantEmployerInfo()

    ' Both employers come from the defendant record. Each name binds to Name1, and each address
    ' part binds to the employer's Address object.
    Dim Employer1_BO_ As Employer = CaseManager_.DefendantInfoBO.Employer1
    Dim Employer2_BO_ As Employer = CaseManager_.DefendantInfoBO.Employer2

    With txtEmployer1Name_Hus
      .DataBindings.Clear()
      .DataBindings.Add("Text", Employer1_BO_, "Name1")
    End With


    With txtEmployer1Address_Hus
      .DataBindings.Clear()
      .DataBindings.Add("Text", Employer1_BO_.Address, "Address1")
    End With

    With txtEmployer1City_Hus
      .DataBindings.Clear()
      .DataBindings.Add("Text", Employer1_BO_.Address, "City")
    End With

    With txtEmployer1State_Hus
      .DataBindings.Clear()
      .DataBindings.Add("Text", Employer1_BO_.Address, "State")
    End With

    With mskEmployer1Zip_Hus
      .DataBindings.Clear()
      .DataBindings.Add("Text", Employer1_BO_.Address, "Zip")
    End With

    With txtEmployer2Name_Hus
      .DataBindings.Clear()
      .DataBindings.Add("Text", Employer2_BO_, "Name1")
    End With


    With txtEmployer2Address_Hus
      .DataBindings.Clear()
      .DataBindings.Add("Text", Employer2_BO_.Address, "Address1")
    End With

    With txtEmployer2City_Hus
      .DataBindings.Clear()
      .DataBindings.Add("Text", Employer2_BO_.Address, "City")
    End With

    With txtEmployer2State_Hus
      .DataBindings.Clear()
      .DataBindings.Add("Text", Employer2_BO_.Address, "State")
    End With

    With mskEmployer2Zipz_Hus
      .DataBindings.Clear()
      .DataBindings.Add("Text", Employer2_BO_.Address, "Zip")
    End With


  End Sub

  Private Sub MapPlaintiffEmployerInfo()

    ' Same layout as the defendant mapping, but fed from the plaintiff record's two employers into
    ' the _Wife controls.
    Dim Employer1_BO_ As Employer = CaseManager_.PlaintiffInfoBO.Employer1
    Dim Employer2_BO_ As Employer = CaseManager_.PlaintiffInfoBO.Employer2

    With txtEmployer1Name_Wife
      .DataBindings.Clear()
      .DataBindings.Add("Text", Employer1_BO_, "Name1")
    End With


    With txtEmployer1Address_Wife
      .DataBindings.Clear()
      .DataBindings.Add("Text", Employer1_BO_.Address, "Address1")
    End With

    With txtEmployer1City_Wife
      .DataBindings.Clear()
      .DataBindings.Add("Text", Employer1_BO_.Address, "City")
    End With

    With txtEmployer1State_Wife
      .DataBindings.Clear()
      .DataBindings.Add("Text", Employer1_BO_.Address, "State")
    End With

    With mskEmployer1Zip_Wife
      .DataBindings.Clear()
      .DataBindings.Add("Text", Employer1_BO_.Address, "Zip")
    End With

    With txtEmployer2Name_Wife
      .DataBindings.Clear()
      .DataBindings.Add("Text", Employer2_BO_, "Name1")
    End With


    With txtEmployer2Address_Wife
      .DataBindings.Clear()
      .DataBindings.Add("Text", Employer2_BO_.Address, "Address1")
    End With

    With txtEmployer2City_Wife
      .DataBindings.Clear()
      .DataBindings.Add("Text", Employer2_BO_.Address, "City")
    End With

    With txtEmployer2State_Wife
      .DataBindings.Clear()
      .DataBindings.Add("Text", Employer2_BO_.Address, "State")
    End With

    With mskEmployer2Zip_Wife
      .DataBindings.Clear()
      .DataBindings.Add("Text", Employer2_BO_.Address, "Zip")
    End With

  End Sub

  Private Sub MapInsuranceTypes()

    With txtInsObtainedDesc
      .DataBindings.Clear()
      .DataBindings.Add("Text", PartB_BO_, "InsObtainedDesc")
    End With

    With txtInsAvailableDesc
      .DataBindings.Clear()
      .DataBindings.Add("Text", PartB_BO_, "InsAvailDesc")
    End With

    MapYesNoControl(chkMedicalYes, chkMedicalNo, PartB_BO_.Medical)
    MapYesNoControl(chkDentalYes, chkDentalNo, PartB_BO_.Dental)
    MapYesNoControl(chkPrescriptionDrugYes, chkPrescriptionDrugNo, PartB_BO_.PrescriptionDrug)
    MapYesNoControl(chkLifeYes, chkLifeNo, PartB_BO_.Life)
    MapYesNoControl(chkDisabilityYes, chkDisabilityNo, PartB_BO_.Disability)

  End Sub

  ''' <summary>
  ''' Both boxes bind to one YesNo object, Checked to its Yes and No properties. Formatting is off,
  ''' and OnPropertyChanged pushes each tick to the object as soon as Checked changes, not only when
  ''' the box loses focus.
  ''' </summary>
  Private Sub MapYesNoControl(ByVal CheckBoxYes As System.Windows.Forms.CheckBox, ByVal CheckBoxNo As System.Windows.Forms.CheckBox, _
                              ByVal YesNo_BO As YesNo)

    With CheckBoxYes
      .DataBindings.Clear()
      .DataBindings.Add("Checked", YesNo_BO, "Yes", False, Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)
    End With

    With CheckBoxNo
      .DataBindings.Clear()
      .DataBindings.Add("Checked", YesNo_BO, "No", False, Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)
    End With

  End Sub


    Private Sub PartB_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub SetImages()

        If CaseManager_ Is Nothing Then Return

        ' Eight end-note buttons are refreshed here. These are the same eight that OnButtonClick
        ' handles.
        RefreshButtonImage(PartB_Emp1_EN)
        RefreshButtonImage(PartB_Emp2_EN)
        RefreshButtonImage(PartB_Emp3_EN)
        RefreshButtonImage(PartB_Emp4_EN)
        RefreshButtonImage(PartB_InsType_EN)
        RefreshButtonImage(PartB_Litigant_EN)
        RefreshButtonImage(PartB_PriorPending_EN)
        RefreshButtonImage(PartB_AttachLitigant_EN)

    End Sub

    ''' <summary>
    ''' One handler serves all eight end-note buttons; the clicked button arrives as sender, and its
    ''' name selects the note.
    ''' </summary>
    Private Sub OnButtonClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PartB_Emp1_EN.Click, PartB_Emp2_EN.Click, _
                                                                                            PartB_Emp3_EN.Click, PartB_Emp4_EN.Click, _
                                                                                            PartB_InsType_EN.Click, PartB_Litigant_EN.Click, _
                                                                                            PartB_PriorPending_EN.Click, PartB_AttachLitigant_EN.Click

        Dim btn As Button = CType(sender, Button)

        AddEditEndNote(btn.Name, btn)
    End Sub

    Private Sub AddEditEndNote(Name As String, btn As Button)

        Try
            ' For example, a button named PartB_Emp1_EN edits the note keyed PartB.Emp1.EN, the
            ' same key RefreshButtonImage uses.
            Dim ScreenName As String = Name.Replace("_", ".")
            Using frmEndNote As New GUI.frmEndNote()
            With frmEndNote
                .init(ScreenName)

                ' The image changes only when the dialog closes with OK; cancelling leaves it as
                ' it was.
                If .ShowDialog = DialogResult.OK Then
                    RefreshButtonImage(btn)
                End If
            End With
            End Using

        Catch ex As Exception
            ' Any exception from creating, initialising or showing the dialog is reported in a
            ' message box titled Invalid and is not rethrown.
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        Finally
        End Try


    End Sub

    Private Sub RefreshButtonImage(btn As Button)

        ' This uses the same underscore-to-dot key as AddEditEndNote, so the image always reflects
        ' the note that button edits.
        Dim ScreenName As String = btn.Name.Replace("_", ".")

        ' A note holding only whitespace counts as empty and gets the new-note image; any other
        ' text gets the edit image. This relies on CaseManager_ having been set by an earlier
        ' refresh.
        If Me.CaseManager_.EndNotes.GetNote(ScreenName).Trim.Length > 0 Then
            btn.Image = ElbeZa.Registrar.Instance().GetImage("imgEndNoteEdit")
        Else
            btn.Image = ElbeZa.Registrar.Instance().GetImage("imgEndNoteNew")
        End If

    End Sub

#End Region

End Class
End Namespace
