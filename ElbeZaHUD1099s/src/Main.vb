' Shared helpers for the 1099-S module. One builds a three-row lookup table of submission types
' for a combo box to bind to. The other asks the HUD application plugin, found by name through the
' registrar, to save the file, then restores the cursor.
Option Strict On
Option Explicit On

Module Main

    Friend Const EncryptDecryptKey As String = "YOUR_ENCRYPT_DECRYPT_KEY"

    Friend Function GetSubmitTypeList() As DataTable

        GetSubmitTypeList = New DataTable

        Dim dr As DataRow

        With GetSubmitTypeList

            ' ID is Int32, the type of the seller's _1099sSubmitionType the combo binds to.
            .Columns.Add("ID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))

            ' Each row stores the enum value as ID and its member name as the display text, so
            ' rows appear in the order Orignal, Void, Corrected.
            dr = .NewRow
            dr("ID") = Constants.Seller1099SubmitionType.Orignal
            dr("Description") = Constants.Seller1099SubmitionType.Orignal.ToString
            .Rows.Add(dr)

            dr = .NewRow
            dr("ID") = Constants.Seller1099SubmitionType.Void
            dr("Description") = Constants.Seller1099SubmitionType.Void.ToString
            .Rows.Add(dr)

            dr = .NewRow
            dr("ID") = Constants.Seller1099SubmitionType.Corrected
            dr("Description") = Constants.Seller1099SubmitionType.Corrected.ToString
            .Rows.Add(dr)

        End With

    End Function

    Friend Sub SaveFile()

        Dim p As Plugin = Registrar.Instance.GetPlugin("ElbeZa.HUD.Application")
        Dim i As New Item("Validate1099s", "Validate1099s")
        i.Tag = "Validate1099s"
        ' The item's name, text and tag all carry Validate1099s, and that item travels with the
        ' SaveFile message.
        p.SendMessage("SaveFile", i)

        ' The cursor is set back to the default whatever a caller set before saving.
        Cursor.Current = Cursors.Default

    End Sub

End Module
