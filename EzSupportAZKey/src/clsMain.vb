Imports System.IO

''' <summary>
''' EzSupport-AZ licence: the setup code (product ID, owner, serial, key) saved in the licence file
''' by CodeSetup is checked through ESKeyLib. Without a valid key every module answers False and the
''' program runs in demo mode.
''' </summary>
Public Class clsMain

    Public Enum EZSupAZModules
        Real_Estate = 1
        DMS = 2
        CIS = 3
    End Enum

    ''' <summary>The revision of this install, which the product update service compares with its latest.</summary>
    Public Const cCURRENT_REVISION_NUM As Integer = 1

    Public Event OnUpdatePathFound(ByVal Message As String, ByVal Path As String)
    Public Event OnHardUpdateKey(ByVal Path As String)

    ''' <summary>The licence file: ValdaLor\EzSupportAZ.lic in the user's application data folder.</summary>
    Friend Shared ReadOnly Property LicenceFile() As String
        Get
            Return Path.Combine(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "ValdaLor"), "EzSupportAZ.lic")
        End Get
    End Property

    ''' <summary>
    ''' DisplayText goes to the status bar; ErrMsg is shown to the user when not empty (only when a
    ''' stored setup code is invalid). The module's letter in the serial says whether it is licensed.
    ''' </summary>
    Public Function IsPracticeValid(ByVal AZMod As EZSupAZModules, ByRef DisplayText As String, _
                                    ByRef ErrMsg As String, ByRef LicExpiredOrExpiring As Boolean) As Boolean
        Dim ProdID As String = "", Owner As String = "", Serial As String = "", Key As String = ""
        LicExpiredOrExpiring = False
        GetSetupCodeInfo(ProdID, Owner, Serial, Key)

        If New ESKeyLib.cOwnerRegistration().IsKeyOK(Key, Owner, Serial.Replace("-", ""), "<PRODUCT_KEY_CODE>") Then
            If Mid(Serial.Replace("-", "") & "000", AZMod, 1) = "1" Then
                DisplayText = "Licensed To: " & Owner & "."
                Return True
            End If
            DisplayText = "Practice in Demo mode."
            ErrMsg = "Current practice not licensed. EzSupport-AZ will run in Demo mode."
            Return False
        End If

        DisplayText = "Demo Version."
        If (Key & Owner & Serial).Trim.Length > 0 Then
            ErrMsg = "Invalid setup code. Application will run in demo mode."
        End If
        Return False
    End Function

    ''' <summary>A renewal is asked for only by a licensed install whose licence expires.</summary>
    Public Function GetRenewalCode(ByRef ErrorOccured As Boolean) As String
        Dim Expiring As Boolean = False
        ErrorOccured = False
        If IsPracticeValid(EZSupAZModules.Real_Estate, "", "", Expiring) AndAlso Expiring Then
            Dim ProdID As String = "", Owner As String = "", Serial As String = "", Key As String = ""
            GetSetupCodeInfo(ProdID, Owner, Serial, Key)
            Try
                Return ActivationService().GetRenewalCode(ProdID, CISKey.wsPCA.ValdaLorProductLine.EzSupAZ)
            Catch ex As Exception
                ErrorOccured = True
            End Try
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Asks the product update service for the latest version; only a licensed install may.
    ''' Raises OnUpdatePathFound when the service names one.
    ''' </summary>
    Public Function GetProductUpdatePath() As String
        If Not IsPracticeValid(EZSupAZModules.Real_Estate, "", "", False) Then Return ""
        Dim Version As CISKey.wsProductUpdate.VersionStructure = UpdateService().GetLatestUpdate(CISKey.wsProductUpdate.ValdaLorAppCode.EzSupAZ200, cCURRENT_REVISION_NUM)
        If Not Version.NewVersionAvailable Then Return ""
        RaiseEvent OnUpdatePathFound(Version.PLClientMsg, Version.PLUpdatePath)
        Return Version.PLUpdatePath
    End Function

    ''' <summary>Raises OnHardUpdateKey with the latest update, as 081 takes it; only a licensed install asks.</summary>
    Public Sub SetHardUpdateKeyIfExsits()
        Dim Path As String = GetProductUpdatePath()
        If Path.Length > 0 Then RaiseEvent OnHardUpdateKey(Path)
    End Sub

    ''' <summary>The activation service through 081's SOAP proxy, at this library's own URL setting.</summary>
    Friend Shared Function ActivationService() As CISKey.wsPCA.ActivateCode
        Return New CISKey.wsPCA.ActivateCode With {.Url = My.Settings.EzSupportAZKey_wsPCA_ActivateCode}
    End Function

    ''' <summary>The product update service through 081's SOAP proxy, at this library's own URL setting.</summary>
    Private Shared Function UpdateService() As CISKey.wsProductUpdate.ProductUpdate
        Return New CISKey.wsProductUpdate.ProductUpdate With {.Url = My.Settings.EzSupportAZKey_wsProductUpdate_ProductUpdate}
    End Function

    Friend Sub GetSetupCodeInfo(ByRef ProdID As String, ByRef Owner As String, ByRef Serial As String, ByRef Key As String)
        If Not File.Exists(LicenceFile) Then Return
        Dim Lines() As String = File.ReadAllLines(LicenceFile)
        If Lines.Length < 4 Then Return
        ProdID = Lines(0) : Owner = Lines(1) : Serial = Lines(2) : Key = Lines(3)
    End Sub

    Friend Sub SaveSetupCode(ByVal ProdID As String, ByVal Owner As String, ByVal Serial As String, ByVal Key As String)
        Directory.CreateDirectory(Path.GetDirectoryName(LicenceFile))
        File.WriteAllLines(LicenceFile, New String() {ProdID, Owner, Serial, Key})
    End Sub
End Class
