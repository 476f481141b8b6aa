Imports System.Windows.Forms
Imports ElbeZa.HUD
Imports Xunit

''' <summary>
''' The party list buttons of HUD-1 page 1: the contact list of the case database, and the chosen
''' contact copied into the party.
''' </summary>
Public Class PartyContactsTests

    ''' <summary>The purchase screen as the HUD page builds it for the case of the provider.</summary>
    Friend Shared Function ShowPurchaseScreen(ByVal host As Form) As GUI.Controls.HUD1
        Dim screen As New GUI.Controls.HUD1 With {.Dock = DockStyle.Fill}
        host.Controls.Add(screen)
        host.Show()
        screen.RefreshControl()
        Application.DoEvents()
        Return screen
    End Function

    ''' <summary>Contacts (name, company, address, city, state, zip) saved in a new category of the case database.</summary>
    Friend Shared Sub AddContacts(ByVal Provider As ElbeZa.HUD.Data.IDataProvider, ByVal Category As String, ByVal People As String()())
        Dim categories = Provider.GetCategoryBO()
        Dim id As Guid = Guid.NewGuid()
        categories.DataTable.Rows.Add(id, Category)
        categories.Update()
        Dim contacts = Provider.GetContactBO(Guid.Empty)
        For Each c As String() In People
            Dim row As DataRow = contacts.DataTable.NewRow()
            row("CategoryID") = id
            row("ContactName") = c(0) : row("CompanyName") = c(1) : row("Address1") = c(2) : row("City") = c(3) : row("StateID") = c(4) : row("Zip") = c(5)
            contacts.DataTable.Rows.Add(row)
            contacts.Update(CType(row("ContactID"), Guid))
        Next
    End Sub

    <Fact>
    Public Sub SellerListFillsTheSellerWithTheChosenContact()
        Using t As New HudTestCase, registered As New RegisteredProvider(t.Provider), host As New Form With {.ShowInTaskbar = False}, answers As New Dialogs
            AddContacts(t.Provider, "Sellers", {New String() {"Sam Seller", "Seller Homes LLC", "12 Elm St", "Hartford", "CT", "06103"}, New String() {"Ann Owner", "", "4 Oak Ave", "Albany", "NY", "12207"}})
            t.Manager.CreateNew(Constants.FileType.Purchase)
            Dim screen = ShowPurchaseScreen(host)

            Dim listed As New List(Of String)
            Dim chooseAnn As Action(Of Form) =
                Sub(f)
                    Dim grid = Dialogs.AllControls(f).OfType(Of Infragistics.Win.UltraWinGrid.UltraGrid)().First()
                    listed.AddRange(grid.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow)().Select(Function(r) CStr(r.Cells("ContactName").Value)))
                    grid.ActiveRow = grid.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow)().First(Function(r) CStr(r.Cells("ContactName").Value) = "Ann Owner")
                    Dialogs.AllControls(f).OfType(Of Button)().First(Function(b) b.Text = "&OK").PerformClick()
                End Sub
            answers.Enqueue(chooseAnn)
            Dialogs.Find(Of Button)(screen, "btnSellerList").PerformClick()
            Assert.Equal("Contacts: ", answers.Text)
            Assert.Equal({"Ann Owner", "Sam Seller"}, listed.OrderBy(Function(n) n))
            With t.Manager.PurchaseBO.Seller
                Assert.Equal("Ann Owner", .Name1)
                Assert.Equal("4 Oak Ave", .Address.Address1)
                Assert.Equal("Albany", .Address.City)
            End With
            Assert.Equal("Ann Owner", Dialogs.Find(Of Control)(screen, "txtSellerNAme1").Text)
        End Using
    End Sub

    ''' <summary>
    ''' A new user's case database ships two contact categories, so a contact can be saved in one at
    ''' once: Tools, Case Management lists them under Contact.
    ''' </summary>
    <Fact>
    Public Sub NewUserDatabaseListsTwoContactCategoriesInCaseManagement()
        Provider()
        Using t As New HudTestCase, registered As New RegisteredProvider(t.Provider)
            Dim listed As String() = Nothing
            Dim read As Action(Of Form) =
                Sub(f)
                    listed = Dialogs.AllControls(f).OfType(Of TreeView)().First().Nodes(1).Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text).ToArray()
                    f.Close()
                End Sub
            Using answers As New Dialogs(read)
                ClickMenu("Case Management")
            End Using
            Assert.Equal({"Lenders", "Title Companies"}, listed)
        End Using
    End Sub
End Class

''' <summary>
''' A test's provider in the Registrar under its plugin ID, where the screens look it up; the
''' provider there before (the started program's) is put back after.
''' </summary>
Friend Class RegisteredProvider
    Implements IDisposable

    Private Const ID As String = "ElbeZa.HUD.Data.DataProvider"
    Private ReadOnly plugins_ As Dictionary(Of String, ElbeZa.Plugin)
    Private ReadOnly before_ As ElbeZa.Plugin

    Public Sub New(ByVal provider As ElbeZa.HUD.Data.DataProvider)
        plugins_ = CType(GetType(ElbeZa.Registrar).GetField("plugins_", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(ElbeZa.Registrar.Instance()), Dictionary(Of String, ElbeZa.Plugin))
        plugins_.TryGetValue(ID, before_)
        plugins_(ID) = provider
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If before_ Is Nothing Then plugins_.Remove(ID) Else plugins_(ID) = before_
    End Sub
End Class
