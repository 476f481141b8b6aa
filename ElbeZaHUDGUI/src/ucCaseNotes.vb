''' <summary>
''' Edits the case notes of a Purchase in an embedded ucTemplateViewer under a toolbar. On Load the
''' notes are read from ParentBO_.CaseNotes into the viewer. They are written back only when
''' SaveDataToCache is called. The viewer's change event is passed on as OnDataChanged, and the
''' toolbar buttons call the viewer's print, spell-check and find-replace methods.
''' </summary>
Public Class ucCaseNotes
  Public Event OnDataChanged()
  ''' <summary>
  ''' Raised once the notes are loaded, before editing is turned on.
  ''' </summary>
  Public Event AfterTemplateload()

  Private ParentBO_ As HUD.BO.Purchase
  Private moDataProvider_ As HUD.Data.IDataProvider

  Private Const MnuPrint As String = "Print"
  Private Const MnuSpellCheck As String = "SpellCheck"
  Private Const MnuFindReplace As String = "FindReplace"

#Region " Public Methods "

  ''' <summary>
  ''' Load reads CaseNotes from this Purchase, so it must be passed in before the control is shown.
  ''' </summary>
  Public Sub New(ByVal Parent As HUD.BO.Purchase)
    InitializeComponent()
    ParentBO_ = Parent
  End Sub

#End Region

#Region " Form Control Event Handler "

  Private Sub ucCaseNotes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    ' The provider is looked up from the registrar by name, and only if it has not been set
    ' already.
    If moDataProvider_ Is Nothing Then
      moDataProvider_ = ElbeZa.Registrar.Instance.GetPlugin("ElbeZa.HUD.Data.DataProvider")
    End If

    ' The toolbar is added before the viewer. InitTxtControl then brings the viewer to the front,
    ' so it fills the space left under the docked toolbar.
    InitNotesToolStrip()
    InitTxtControl()
    Dim NotesTemplate As String = ParentBO_.CaseNotes
    ' The notes are trimmed before loading, so surrounding whitespace never reaches the viewer.
    templateViewer_.LoadTemplate("", NotesTemplate.Trim)
    RaiseEvent AfterTemplateload()
    ' Editing is enabled only after loading and after AfterTemplateload has run.
    templateViewer_.AllowEdit = True

  End Sub

#End Region

#Region " PublicMethods "

  ''' <summary>
  ''' Edits stay in the viewer until this copies its TemplateData into ParentBO_.CaseNotes, so
  ''' callers must call it before saving the Purchase.
  ''' </summary>
  Public Sub SaveDataToCache()

    Dim TemplateData As String = templateViewer_.TemplateData


    ''saving to cache
    ParentBO_.CaseNotes = TemplateData

  End Sub

#End Region

#Region " Private Methods "
  Private Sub InitNotesToolStrip()
    tsTempViewer_ = New ToolStrip
    With tsTempViewer_
      .Items.Clear()
      .Dock = DockStyle.Top
    End With


    Dim TS As ToolStripItem
    ' Each item's Name is set to its constant because ItemClicked dispatches on Name.
    TS = tsTempViewer_.Items.Add(MnuPrint, ElbeZa.Registrar.Instance.GetImage("imgPrint"))
    TS.Name = MnuPrint

    Dim ts1 As New ToolStripSeparator
    tsTempViewer_.Items.Add(ts1)


    TS = tsTempViewer_.Items.Add(MnuSpellCheck, ElbeZa.Registrar.Instance.GetImage(MnuSpellCheck))
    TS.Name = MnuSpellCheck

    TS = tsTempViewer_.Items.Add(MnuFindReplace, ElbeZa.Registrar.Instance.GetImage("imgFind"))
    TS.Name = MnuFindReplace

    Me.Controls.Add(tsTempViewer_)

  End Sub


  Private Sub InitTxtControl()

    templateViewer_ = New ucTemplateViewer(ParentBO_, 100)
    templateViewer_.Dock = DockStyle.Fill
    Me.Controls.Add(templateViewer_)
    ' Docking follows z-order. Putting the Fill viewer in front makes it dock last, so it takes
    ' the area below the top toolbar.
    templateViewer_.BringToFront()
  End Sub

#End Region

  Private WithEvents tsTempViewer_ As ToolStrip
  Private WithEvents templateViewer_ As ucTemplateViewer

  ''' <summary>
  ''' Spell check and find-replace show a wait cursor while they start.
  ''' </summary>
  Private Sub tsTempViewer__ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles tsTempViewer_.ItemClicked
    Select Case e.ClickedItem.Name
      Case MnuPrint
        Try
          templateViewer_.Print()
        Catch ex As Exception
          MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

      Case MnuSpellCheck
        Try
          System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
          templateViewer_.StartSpellCheck()
        Catch ex As Exception
          ' The cursor is reset before the message box so the box appears with a normal cursor.
          ' Finally resets it again on every path.
          System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
          MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
          System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End Try

      Case MnuFindReplace

        Try
          System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
          templateViewer_.StartFindReplace()
        Catch ex As Exception
          System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
          MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
          System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End Try

    End Select
  End Sub

  ''' <summary>
  ''' Passes viewer edits on to listeners of this control's OnDataChanged.
  ''' </summary>
  Private Sub templateViewer__OnDataChanged() Handles templateViewer_.OnDataChanged
    RaiseEvent OnDataChanged()
  End Sub
End Class
