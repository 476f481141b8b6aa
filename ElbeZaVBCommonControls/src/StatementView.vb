''' <summary>
''' Layout and Label1 come from InitializeComponent in the designer partial.
''' </summary>
Public Class StatementView
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call.
    End Sub

    Public Sub RefreshScreenControls(ByVal BankID As Guid, ByVal StatementID As Guid)

    End Sub
End Class
