' Holds the default outgoing email settings (SMTP server, sender, authentication, password,
' subject and body), reading them from a registry key when constructed and writing them back on
' Save. Each constructor loads inside a LoadingData bracket and then clears the dirty flag, so
' IsDirty reports only changes made after construction. The password is decrypted on load and
' encrypted on save with the key given to the constructor. A nested data object loads the
' EmailSettings rows for one firm, and the subject and body are read from and written to its first
' row.
Imports ElbeZa.Data.ETB.Helper.DBAccess

#Region "Class :: DefaultEmailSettings Values Object"
''' <summary>
''' Values for the default email settings
''' </summary>
Public Class DefaultEmailSettings

#Region "Declarations"

    ''' <summary>
    ''' Passed to both Decrypt and Encrypt, so the same value must be supplied on every construction
    ''' for a saved password to read back.
    ''' </summary>
    Private EncryptDecryptKey_ As String = ""
    Private SMTPSvr_ As String = ""
    Private Sender_ As String = ""
    Private Email_ As String = ""
    Private Authenticate_ As Boolean = False
    Private AuEmail_ As String = ""
    Private Pwd_ As String = ""
    Private Subject_ As String = ""
    Private BodyText_ As String = ""
    ''' <summary>
    ''' Backs IsDirty; every property setter sets it on a real change, and the constructors reset it
    ''' after loading.
    ''' </summary>
    Private DataChanged_ As Boolean = False
    Private mbLoadingData_ As Boolean = False
    ''' <summary>
    ''' Left Nothing by the key-only constructor, and LoadSubjectBody and SaveSubjectBody read its
    ''' DataTable, so those two need the constructor that takes a data server.
    ''' </summary>
    Private EmailDBBO_ As EmailDB
    ''' <summary>
    ''' Column names in the EmailSettings table that hold the subject and body.
    ''' </summary>
    Private Const colSubject As String = "Subject"
    Private Const colBody As String = "Body"


#End Region

#Region "Constructor"
    Public Sub New(ByVal EncryptDecryptKey As String)


        Try
            LoadingData = True
            EncryptDecryptKey_ = EncryptDecryptKey
            LoadEmailInfo()
        Catch ex As Exception
            ' Rethrows with the original stack, and Finally still restores the flags before the
            ' exception leaves the constructor.
            Throw
        Finally
            LoadingData = False
            ' LoadEmailInfo assigns through the public setters, which mark the object dirty, so
            ' this reset makes a freshly loaded object report IsDirty as False.
            MarkDirty = False
        End Try

    End Sub

    Public Sub New(ByVal server As IDataServer, ByVal FirmID As Guid, ByVal user As DataTable, ByVal EncryptDecryptKey As String)

        Try
            LoadingData = True
            EncryptDecryptKey_ = EncryptDecryptKey
            EmailDBBO_ = New EmailDB(server, FirmID, user)
            LoadEmailInfo()
        Catch ex As Exception
            Throw
        Finally
            LoadingData = False
            MarkDirty = False
        End Try

    End Sub

#End Region

#Region "Properties"

    Public ReadOnly Property IsDirty() As Boolean
        Get
            Return DataChanged_
        End Get
    End Property

    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            DataChanged_ = Value
        End Set
    End Property

    Private Property LoadingData() As Boolean
        Get
            Return mbLoadingData_
        End Get
        Set(ByVal Value As Boolean)
            mbLoadingData_ = Value
        End Set
    End Property

    Public Property SMTPServer() As String
        Get
            Return SMTPSvr_
        End Get
        Set(ByVal Value As String)
            ' Assigning the value already held leaves IsDirty unchanged; the other setters follow
            ' the same compare-then-assign pattern.
            If SMTPSvr_ <> Value Then


                MarkDirty = True
                SMTPSvr_ = Value
            End If
        End Set
    End Property
    Public Property SenderName() As String

        Get
            Return Sender_
        End Get
        Set(ByVal Value As String)
            If Sender_ <> Value Then
                MarkDirty = True
                Sender_ = Value

            End If
        End Set
    End Property

    Public Property EmailFrom() As String

        Get
            Return Email_
        End Get
        Set(ByVal Value As String)
            If Email_ <> Value Then
                MarkDirty = True
                Email_ = Value

            End If
        End Set
    End Property

    Public Property Authenticate() As Boolean
        Get
            Return Authenticate_
        End Get
        Set(ByVal Value As Boolean)
            If Authenticate_ <> Value Then
                MarkDirty = True
                Authenticate_ = Value
            End If
        End Set
    End Property

    Public Property AuthEmail() As String
        Get
            Return AuEmail_
        End Get
        Set(ByVal Value As String)
            If AuEmail_ <> Value Then
                MarkDirty = True
                AuEmail_ = Value

            End If
        End Set
    End Property

    Public Property Password() As String
        Get
            Return Pwd_
        End Get
        Set(ByVal Value As String)
            If Pwd_ <> Value Then
                MarkDirty = True
                Pwd_ = Value

            End If
        End Set
    End Property

    Public Property BodyText() As String
        Get
            Return BodyText_
        End Get
        Set(ByVal Value As String)
            If BodyText_ <> Value Then
                MarkDirty = True
                BodyText_ = Value

            End If
        End Set
    End Property

    Public Property Subject() As String
        Get
            Return Subject_
        End Get
        Set(ByVal Value As String)
            If Subject_ <> Value Then
                MarkDirty = True
                Subject_ = Value

            End If
        End Set
    End Property


#End Region

#Region "Methods"

    ''' <summary>
    ''' Each registry value is read in its own Try with an empty Catch, so one unreadable value
    ''' keeps its default and loading moves on to the next. When a value is absent, the current
    ''' property value is written back, so a first run seeds the key with empty strings and "0" for
    ''' Authenticate. Only a failure from GetEmailRegKey reaches the outer Catch, and Finally closes
    ''' the key.
    ''' </summary>
    Private Sub LoadEmailInfo()

        'Declarations
        Dim Key As Microsoft.Win32.RegistryKey
        Dim RetVal As Object = Nothing

        Key = Nothing

        Try
            Key = GetEmailRegKey()

            'SMTP
            Try
                RetVal = Key.GetValue("SMTP")
                If RetVal Is Nothing = True Then
                    Key.SetValue("SMTP", SMTPServer, Microsoft.Win32.RegistryValueKind.String)
                Else
                    SMTPServer = RetVal.ToString
                End If
            Catch ex As Exception

            End Try

            'SenderName
            Try
                RetVal = Key.GetValue("SenderName")
                If RetVal Is Nothing = True Then
                    Key.SetValue("SenderName", SenderName, Microsoft.Win32.RegistryValueKind.String)
                Else
                    SenderName = RetVal.ToString
                End If
            Catch ex As Exception

            End Try

            'EmailFrom
            Try
                RetVal = Key.GetValue("SenderEmail")
                If RetVal Is Nothing = True Then
                    Key.SetValue("SenderEmail", EmailFrom, Microsoft.Win32.RegistryValueKind.String)
                Else
                    EmailFrom = RetVal.ToString
                End If
            Catch ex As Exception

            End Try

            'Authenticate
            Try
                RetVal = Key.GetValue("Authenticate")
                If RetVal Is Nothing = True Then
                    Key.SetValue("Authenticate", "0", Microsoft.Win32.RegistryValueKind.String)
                Else
                    ' The string is compared with a number, so it is converted to Double: "1" or "
                    ' 1.0 " sets Authenticate, "0" leaves it False. A non-numeric value throws,
                    ' the empty Catch swallows it, and Authenticate stays False.
                    If RetVal.ToString.Trim = 1 Then
                        Authenticate = True
                    End If
                End If

            Catch ex As Exception

            End Try


            'AuthEmail
            Try
                RetVal = Key.GetValue("AuthEmail")
                If RetVal Is Nothing = True Then
                    Key.SetValue("AuthEmail", AuthEmail, Microsoft.Win32.RegistryValueKind.String)
                Else
                    AuthEmail = RetVal.ToString
                End If

            Catch ex As Exception

            End Try


            'Pwd
            Try
                RetVal = Key.GetValue("Pwd")
                If RetVal Is Nothing = True Then
                    Key.SetValue("Pwd", Password, Microsoft.Win32.RegistryValueKind.String)
                Else
                    ' An empty stored password skips Decrypt and leaves Password empty, matching
                    ' Save, which writes an empty string instead of encrypting one.
                    If String.IsNullOrEmpty(RetVal) = False Then
                        RetVal = ElbeZa.EncryptDecrypt.Decrypt(RetVal.ToString, EncryptDecryptKey_, False)
                        Password = RetVal.ToString
                    End If

                End If

            Catch ex As Exception

            End Try

        Catch ex As Exception
            Throw
        Finally
            If Key Is Nothing = False Then
                Key.Close()
            End If
        End Try

    End Sub


    ''' <summary>
    ''' Reads only the first row. When the table has no rows, it adds one so that SaveSubjectBody
    ''' can later write to Rows(0); the TableNewRow handler fills that row's ids. Values that are
    ''' blank or whitespace leave the current properties as they are, and the others are stored
    ''' trimmed.
    ''' </summary>
    Private Sub LoadSubjectBody()

        'Declarations
        Dim dr As DataRow

        'Define table
        Dim table As DataTable = EmailDBBO_.DataTable
        If table.Rows.Count = 0 Then
            'Defining New row
            dr = table.NewRow
            table.Rows.Add(dr)
        Else
            If table.Rows(0).IsNull(colSubject) = False AndAlso table.Rows(0).Item(colSubject).ToString.Trim.Length > 0 Then
                Subject = table.Rows(0).Item(colSubject).ToString.Trim
            End If

            If table.Rows(0).IsNull(colBody) = False AndAlso table.Rows(0).Item(colBody).ToString.Trim.Length > 0 Then
                BodyText = table.Rows(0).Item(colBody).ToString.Trim
            End If
        End If

        table = Nothing
    End Sub

    ''' <summary>
    ''' Load and save both use this one path, so they always address the same key; callers close the
    ''' returned key themselves.
    ''' </summary>
    Private Function GetEmailRegKey() As Microsoft.Win32.RegistryKey

        Return ElbeZa.ETB.Common.GetRegKey("Software\ValdaLor\ETB\Preference\Email", True)

    End Function


    ''' <summary>
    ''' Writes every setting even if some fail, collecting each failure text into sMessage and
    ''' raising one exception with the combined text at the end. Authenticate is stored as "1" or
    ''' "0", the form LoadEmailInfo parses.
    ''' </summary>
    Public Sub Save()

        Dim sMessage As String = ""

        ' Opened before the Try, so a failure to open the key propagates directly and the Finally
        ' that closes it is not involved.
        Dim Key As Microsoft.Win32.RegistryKey = GetEmailRegKey()

        Try

            'SMTP
            Try
                Key.SetValue("SMTP", SMTPServer, Microsoft.Win32.RegistryValueKind.String)
            Catch ex As Exception
                ElbeZa.ETB.Common.CombineMessage(sMessage, ex.Message)
            End Try


            'SenderName
            Try
                Key.SetValue("SenderName", SenderName, Microsoft.Win32.RegistryValueKind.String)
            Catch ex As Exception
                ElbeZa.ETB.Common.CombineMessage(sMessage, ex.Message)
            End Try

            'EmailFrom
            Try
                Key.SetValue("SenderEmail", EmailFrom, Microsoft.Win32.RegistryValueKind.String)
            Catch ex As Exception
                ElbeZa.ETB.Common.CombineMessage(sMessage, ex.Message)
            End Try

            'Authenticate
            Try
                If Authenticate = True Then
                    Key.SetValue("Authenticate", "1", Microsoft.Win32.RegistryValueKind.String)
                Else
                    Key.SetValue("Authenticate", "0", Microsoft.Win32.RegistryValueKind.String)

                End If
            Catch ex As Exception
                ElbeZa.ETB.Common.CombineMessage(sMessage, ex.Message)
            End Try


            'AuthEmail
            Try
                Key.SetValue("AuthEmail", AuthEmail, Microsoft.Win32.RegistryValueKind.String)
            Catch ex As Exception
                ElbeZa.ETB.Common.CombineMessage(sMessage, ex.Message)
            End Try


            'Pwd
            Try

                Dim Pwd As String = ""
                ' Only a non-empty password is encrypted; otherwise an empty string is stored,
                ' which LoadEmailInfo reads back as no password.
                If String.IsNullOrEmpty(Password) = False Then
                    Pwd = ElbeZa.EncryptDecrypt.Encrypt(Password, EncryptDecryptKey_, False)
                End If
                Key.SetValue("Pwd", Pwd, Microsoft.Win32.RegistryValueKind.String)
            Catch ex As Exception
                ElbeZa.ETB.Common.CombineMessage(sMessage, ex.Message)
            End Try

            ' Raised inside the Try so the Finally still closes the key before the exception
            ' reaches the caller.
            If sMessage.Length > 0 Then
                Throw New Exception(sMessage)
            End If

        Catch ex As Exception
            Throw
        Finally
            If Key Is Nothing = False Then
                Key.Close()
            End If
        End Try


    End Sub


    ''' <summary>
    ''' Writes to Rows(0) without checking the row count, so it relies on LoadSubjectBody having
    ''' added a row to an empty table. A subject or body that is empty or only whitespace is stored
    ''' as DBNull, which LoadSubjectBody reads back as no value.
    ''' </summary>
    Private Sub SaveSubjectBody()


        'Define table
        Dim table As DataTable = EmailDBBO_.DataTable

        If Subject.Trim.Length = 0 Then
            table.Rows(0).Item(colSubject) = System.DBNull.Value
        Else
            table.Rows(0).Item(colSubject) = Subject
        End If

        If BodyText.Trim.Length = 0 Then
            table.Rows(0).Item(colBody) = System.DBNull.Value
        Else
            table.Rows(0).Item(colBody) = BodyText
        End If

        table = Nothing

        ' Sends the edited row to the database through the base object's update.
        EmailDBBO_.Update()

    End Sub

#End Region

#Region "Class :: EmailDB BO for EmailSettings Table"

    ''' <summary>
    ''' Data object over the EmailSettings table, restricted to one firm; it supplies the ids for
    ''' any new row created in its table.
    ''' </summary>
    Private Class EmailDB
        Inherits BaseObject

#Region "Declarations"
        Private FirmID_ As Guid
        ''' <summary>
        ''' Declared WithEvents so that table_TableNewRow runs whenever a row is created from this
        ''' table.
        ''' </summary>
        Private WithEvents table As DataTable
#End Region

#Region "Constructor"

        ''' <summary>
        ''' EmailSettings Object constructor
        ''' </summary>
        ''' <param name="server">Data Server</param>
        Public Sub New(ByVal server As IDataServer, ByVal FirmID As Guid, ByVal user As DataTable)
            MyBase.New(server, "EmailSettings", user)

            ' Builds the select for the EmailSettings table filtered on the FirmID parameter; Init
            ' must receive this query before Load fills DataTable.
            Dim qm As QueryMaker = New QueryMaker("EmailSettings")
            FirmID_ = FirmID
            qm.AddParameter("FirmID", FirmID_)

            Init(qm.ToString)
            ' Takes the base DataTable before Load, so the new-row handler is attached to the
            ' table that LoadSubjectBody later uses.
            table = DataTable
            Load()

        End Sub
#End Region

#Region "Methods"
        ''' <summary>
        ''' Updating record in database.
        ''' </summary>
        Public Overloads Sub Update()

            MyBase.Update()

        End Sub

#End Region

#Region "Event Handler"

        ''' <summary>
        ''' Runs on table.NewRow, before the row is added. It gives each new row a fresh
        ''' EmailSettingsID and this object's FirmID, so a row created by LoadSubjectBody is keyed
        ''' to the firm used in the query.
        ''' </summary>
        Private Sub table_TableNewRow(ByVal sender As Object, ByVal e As System.Data.DataTableNewRowEventArgs) Handles table.TableNewRow

            Dim row As DataRow = e.Row

            row("EmailSettingsID") = Guid.NewGuid
            row("FirmID") = FirmID_


            row = Nothing

        End Sub
#End Region

    End Class


#End Region

End Class

#End Region
