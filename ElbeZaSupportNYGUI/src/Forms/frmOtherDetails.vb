' Shows a dialog for editing an OtherInfo business object's gender, name, address, locality and
' contact fields. The constructor keeps the object and obtains the data provider from the
' registrar. On load, the locality list is fetched into the combo first, then every control is
' bound to the object or its Address. After that, edits flow back through the bindings, and gender
' flows back through the radio button handler. OK only closes the form.
Imports ElbeZa.SupportNY.Data
Imports ElbeZa.SupportNY.BO
Namespace Forms
Public Class frmOtherDetails
  Inherits System.Windows.Forms.Form
#Region " Public Consts "

#End Region

#Region " Data Members "

#End Region

#Region " Constructor "

  ''' <summary>
  ''' InitializeComponent must run first, because the Load handler later uses the designer-created
  ''' controls.
  ''' </summary>
  Public Sub New(ByVal OtherBO As ElbeZa.SupportNY.BO.OtherInfo)

    Me.InitializeComponent()
    OtherBO_ = OtherBO
    moDataProvider_ = Registrar.Instance.GetPlugin("ElbeZa.SupportNY.Data.DataProvider")

  End Sub 'New

#End Region

#Region " Private Members "

#End Region

#Region " Helper Metods "

#End Region

#Region " Form Event Handlers "

  Private Sub frmOtherDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ' The combo's list is loaded before binding, so the bound Locality value can be matched to a
    ' LocalityID entry.
    LoadLocalityCombo()
    MapScreenControls()
  End Sub

#End Region

#Region " Control Event Handlers "

  Private Sub LoadLocalityCombo()
    LocalityDT_ = moDataProvider_.GetLocalityList()
    ' When no list comes back, the combo keeps no data source, but MapScreenControls still binds
    ' its SelectedValue.
    If Not LocalityDT_ Is Nothing Then
      With cboLocality
        .DataSource = LocalityDT_
        .DisplayMember = "Description"
        .ValueMember = "LocalityID"
      End With
    End If
  End Sub
  Private Sub MapScreenControls()
    Dim iTemp As Integer
    iTemp = OtherBO_.Gender
    ' Any Gender value other than Male or Female leaves both radio buttons unchecked.
    Select Case iTemp
      Case EnumGender.Male
        optMale.Checked = True
      Case EnumGender.Female
        optFemale.Checked = True
    End Select

    With Me.txtWife_FirstName
      ' Clearing first stops a second call from adding a duplicate Text binding, which
      ' DataBindings.Add rejects.
      .DataBindings.Clear()
      .DataBindings.Add("Text", Me.OtherBO_, "Name1")
    End With
    With Me.txtWife_MiddleName
      .DataBindings.Clear()
      .DataBindings.Add("Text", Me.OtherBO_, "MiddleInitial")
    End With
    With Me.txtWife_LastName
      .DataBindings.Clear()
      .DataBindings.Add("Text", Me.OtherBO_, "Name2")
    End With
    With Me.txtWifeAddress1
      .DataBindings.Clear()
      ' The address fields bind to the nested Address object rather than to OtherBO_ itself.
      .DataBindings.Add("Text", Me.OtherBO_.Address, "Address1")
    End With
    With Me.txtWifeAddress2
      .DataBindings.Clear()
      .DataBindings.Add("Text", Me.OtherBO_.Address, "Address2")
    End With

    With Me.txtWifeCity
      .DataBindings.Clear()
      .DataBindings.Add("Text", Me.OtherBO_.Address, "City")
    End With
    With Me.txtWifeState
      .DataBindings.Clear()
      .DataBindings.Add("Text", Me.OtherBO_.Address, "State")
    End With
    With Me.mskWifeZip
      .DataBindings.Clear()
      .DataBindings.Add("Text", Me.OtherBO_.Address, "Zip")
    End With
    With Me.cboLocality
      .DataBindings.Clear()
      ' OnPropertyChanged writes Locality as soon as the selection changes; the three-argument
      ' bindings use the default OnValidation mode instead.
      .DataBindings.Add("SelectedValue", Me.OtherBO_, "Locality", False, DataSourceUpdateMode.OnPropertyChanged)
    End With
    With Me.txtWifeCounty
      .DataBindings.Clear()
      .DataBindings.Add("Text", Me.OtherBO_, "County")
    End With
    With Me.txtWifePhone1
      .DataBindings.Clear()
      .DataBindings.Add("Text", Me.OtherBO_, "Phone")
    End With
    With Me.txtWifePhone2
      .DataBindings.Clear()
      .DataBindings.Add("Text", Me.OtherBO_, "Phone2")
    End With
    With Me.txtWifeCellPhone
      .DataBindings.Clear()
      .DataBindings.Add("Text", Me.OtherBO_, "CellPhone")
    End With
    With Me.txtWifeFax
      .DataBindings.Clear()
      .DataBindings.Add("Text", Me.OtherBO_, "Fax")
    End With
    With Me.txtWifeEmail
      .DataBindings.Clear()
      .DataBindings.Add("Text", Me.OtherBO_, "Email")
    End With
    With Me.txtRelationship
      .DataBindings.Clear()
      .DataBindings.Add("Text", Me.OtherBO_, "Relationship")
    End With
  End Sub

  ''' <summary>
  ''' A selection change fires CheckedChanged on both buttons. Reading the current Checked states
  ''' rather than the sender gives the same result in either event order.
  ''' </summary>
  Private Sub OnGenderChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
      Handles optMale.CheckedChanged, optFemale.CheckedChanged
    If Me.optMale.Checked Then
      Me.OtherBO_.Gender = EnumGender.Male
    End If
    If Me.optFemale.Checked Then
      Me.OtherBO_.Gender = EnumGender.Female
    End If

  End Sub
  Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                      Handles btnOk.Click
    ' No save happens here; values reach OtherBO_ only through the bindings and OnGenderChanged.
    Me.Close()
  End Sub

#End Region

#Region " Private Constants "

#End Region

#Region " Public Readonly Variables "

#End Region

#Region " Private Static Variables "

#End Region

#Region " Private Shared Methods "

#End Region

#Region " Public Shared Methods "

#End Region

#Region " Public Properties "

#End Region

  Private moDataProvider_ As IDataProvider
  ''' <summary>
  ''' Holds the locality table used as the combo's data source.
  ''' </summary>
  Private LocalityDT_ As DataTable
  Private OtherBO_ As ElbeZa.SupportNY.BO.OtherInfo = Nothing
End Class
End Namespace
