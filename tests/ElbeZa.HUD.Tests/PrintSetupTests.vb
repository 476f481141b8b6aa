Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports ElbeZa.HUD
Imports Microsoft.Win32
Imports Xunit

''' <summary>
''' File > Print Setup: the printer, tray and paper size are kept in the registry, and File > Print
''' Preview opens on the paper size kept there.
''' </summary>
Public Class PrintSetupTests

    Private Const PRINTER_KEY As String = "Software\ValdaLor\HUD\Preference\PrinterSettings"

    Public Sub New()
        ' The forms in the start-up folder, as PrintTests puts them there.
        Dim forms As New PrintTests
    End Sub

    ''' <summary>The HUD Application plugin with the provider it takes on start, and a File menu entry clicked on it.</summary>
    Private Shared Sub ClickMenu(ByVal app As Object, ByVal key As String)
        app.GetType().GetMethod("OnMenuItemClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(app, New Object() {Nothing, key})
    End Sub

    <Fact>
    Public Sub PreviewOpensOnThePaperSizeOfThePrintSetup()
        Dim saved As New Dictionary(Of String, Object)
        Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(PRINTER_KEY)
            For Each name As String In {"PrinterName", "PrinterPaperSize", "PrinterPaperSource"}
                saved(name) = key.GetValue(name)
                key.DeleteValue(name, False)
            Next
        End Using
        Try
            Using t As New HudTestCase, answers As New Dialogs
                t.Manager.CreateNew(Constants.FileType.Purchase)
                Dim app As Object = Activator.CreateInstance(Assembly.LoadFrom(Path.Combine(Path.GetDirectoryName(GetType(PrintSetupTests).Assembly.Location), "ElbeZaHUD.dll")).GetType("ElbeZa.HUD.Application"))
                app.GetType().GetField("moDataProvider_", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(app, t.Provider)

                Dim papers As New List(Of String)
                Dim answer As Action(Of Form) =
                    Sub(f)
                        If TypeOf f Is GUI.frmPrintSetup Then
                            ' No printer is installed here, so the lists are empty; the paper size is set as choosing it in the list sets it.
                            CType(f, GUI.frmPrintSetup).PaperSize = "Letter"
                            Dialogs.Find(Of Button)(f, "btnOK").PerformClick()
                        ElseIf TypeOf f Is Print.frmPreview Then
                            papers.Add(If(Dialogs.Find(Of RadioButton)(f, "optLetter_").Checked, "Letter", "Legal"))
                            f.Close()
                        Else
                            f.Close()
                        End If
                    End Sub
                answers.Enqueue(answer, answer, answer)

                ClickMenu(app, "Print Preview")
                ClickMenu(app, "PrinterSettings")
                Using key As RegistryKey = Registry.CurrentUser.OpenSubKey(PRINTER_KEY)
                    Assert.Equal("Letter", key.GetValue("PrinterPaperSize"))
                End Using
                ClickMenu(app, "Print Preview")
                Assert.Equal({"Legal", "Letter"}, papers)
                Assert.Equal(3, answers.Seen.Count)
            End Using
        Finally
            Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(PRINTER_KEY)
                For Each name As String In saved.Keys
                    If saved(name) Is Nothing Then key.DeleteValue(name, False) Else key.SetValue(name, saved(name))
                Next
            End Using
        End Try
    End Sub
End Class
