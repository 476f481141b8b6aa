Imports ElbeZa.SupportAZ.Data
Imports System.Reflection

''' <summary>The case of a data provider on the shipped database, as File > New gives it.</summary>
Public Module CaseFixture
    Private Server_ As ElbeZa.Data.IDataServer

    Public ReadOnly Property Server() As ElbeZa.Data.IDataServer
        Get
            If Server_ Is Nothing Then
                Server_ = New ElbeZa.Data.SqlCeServer
                Assert.Equal(0, Server_.startServer(AppDomain.CurrentDomain.BaseDirectory, "SupportAZ.cid", "YOUR_DB_PASSWORD", False))
            End If
            Return Server_
        End Get
    End Property

    Public Function NewProvider() As DataProvider
        Dim Provider As New DataProvider
        Provider.DbServer = Server
        Return Provider
    End Function

    Public Function NewCase() As CaseManager
        Return NewProvider().CaseManager
    End Function

    ''' <summary>
    ''' The default worksheet with the parents' monthly wages, the children of this guideline
    ''' and the father's overnights (the mother gets the rest of the year).
    ''' </summary>
    Public Function Worksheet(ByVal Manager As CaseManager, ByVal Children As Integer, ByVal FatherIncome As Integer, _
                              ByVal MotherIncome As Integer, Optional ByVal FatherNights As Integer = 0) As Worksheet
        Dim ws As Worksheet = Manager.DefaultWorkSheet
        ws.BasicInfo.ChildThisGuidelines.Amount = Children
        ws.Husband.Income.Salaries_Wages_Commissions.Amount = FatherIncome
        ws.Wife.Income.Salaries_Wages_Commissions.Amount = MotherIncome
        ws.Husband.NumOfOverNights = FatherNights
        Return ws
    End Function
End Module

''' <summary>
''' Answers the message boxes and dialogs a job shows, in order, and keeps what they said
''' ("caption: text"); a job under test then runs without a user.
''' </summary>
Public Class DialogCatcher
    Implements IDisposable

    Public ReadOnly Shown As New List(Of String)
    Private ReadOnly Answers_ As Queue(Of DialogResult)
    Private WithEvents Timer_ As New System.Windows.Forms.Timer With {.Interval = 100}
    Private ReadOnly Keep_ As New List(Of Form)

    Public Sub New(ByVal ParamArray Answers() As DialogResult)
        Answers_ = New Queue(Of DialogResult)(Answers)
        For Each f As Form In System.Windows.Forms.Application.OpenForms
            Keep_.Add(f)
        Next
        Timer_.Start()
    End Sub

    Private Sub Timer__Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer_.Tick
        For Each f As Form In System.Windows.Forms.Application.OpenForms
            If Keep_.Contains(f) OrElse Not f.Visible Then Continue For
            Keep_.Add(f)
            Dim Text As Object = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)?.GetValue(f)
            Shown.Add(f.Text & ": " & If(Text, f.GetType().Name).ToString)
            Dim Answer As DialogResult = If(Answers_.Count > 0, Answers_.Dequeue(), DialogResult.Cancel)
            ' Answered after this tick, so a message the answer brings up is answered in turn. A
            ' dialog of the program's own is answered with its OK button, so its entries apply.
            f.BeginInvoke(New MethodInvoker(Sub()
                                                Dim OK As IButtonControl = If(f.AcceptButton, f.Controls.Find("btnOK", True).OfType(Of Button).FirstOrDefault)
                                                If Answer = DialogResult.OK AndAlso Text Is Nothing AndAlso OK IsNot Nothing Then
                                                    OK.PerformClick()
                                                Else
                                                    f.DialogResult = Answer
                                                End If
                                                f.Close()
                                            End Sub))
            Exit For
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Timer_.Stop()
    End Sub
End Class
