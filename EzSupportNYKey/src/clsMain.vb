Imports Microsoft.Win32

''' <summary>
''' EzSupport-NY licence: the setup code (product ID, owner, serial, key) saved on this machine by
''' CodeSetup is checked through ESKeyLib. Without a valid key the program runs in demo mode.
''' </summary>
Public Class clsMain

    Private Const SetupKeyName As String = "Software\ValdaLor\EzSupport\NY\Setup"

    Public Enum EZSupNYModules
        Demo = 0
        SupportNY = 1
    End Enum

    ''' <summary>The revision of this install, which the product update service compares with its latest.</summary>
    Public Const cCURRENT_REVISION_NUM As Integer = 1

    Public Event OnUpdatePathFound(ByVal Message As String, ByVal Path As String)

    ''' <summary>
    ''' DisplayText goes to the status bar; ErrMsg is shown to the user when not empty (only when a
    ''' stored setup code is invalid).
    ''' </summary>
    Public Function IsPracticeValid(ByVal NYMod As EZSupNYModules, Optional ByRef DisplayText As String = "", _
                                    Optional ByRef ErrMsg As String = "", Optional ByRef LicExpiredOrExpiring As Boolean = False) As Boolean
        Dim ProdID As String = "", Owner As String = "", Serial As String = "", Key As String = ""
        LicExpiredOrExpiring = False
        GetSetupCodeInfo(ProdID, Owner, Serial, Key)

        If New ESKeyLib.cOwnerRegistration().IsKeyOK(Key, Owner, Serial.Replace("-", ""), "<PRODUCT_KEY_CODE>") Then
            If NYMod = EZSupNYModules.SupportNY Then
                DisplayText = "Licensed To: " & Owner & "."
                Return True
            End If
            DisplayText = "Practice in Demo mode."
            ErrMsg = "Current practice not licensed. EzSupport-NY will run in Demo mode."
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
        If IsPracticeValid(EZSupNYModules.SupportNY, "", "", Expiring) AndAlso Expiring Then
            Dim ProdID As String = "", Owner As String = "", Serial As String = "", Key As String = ""
            GetSetupCodeInfo(ProdID, Owner, Serial, Key)
            Try
                Return ActivationService().GetRenewalCode(ProdID, CISKey.wsPCA.ValdaLorProductLine.EzSupNY)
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
        If Not IsPracticeValid(EZSupNYModules.SupportNY) Then Return ""
        Dim Version As CISKey.wsProductUpdate.VersionStructure = UpdateService().GetLatestUpdate(CISKey.wsProductUpdate.ValdaLorAppCode.EzSupNY200, cCURRENT_REVISION_NUM)
        If Not Version.NewVersionAvailable Then Return ""
        RaiseEvent OnUpdatePathFound(Version.PLClientMsg, Version.PLUpdatePath)
        Return Version.PLUpdatePath
    End Function

    ''' <summary>The path of an update to install on the next start: the latest update, as 081 takes it; only a licensed install asks.</summary>
    Public Function GetHardUpdatePath() As String
        Return GetProductUpdatePath()
    End Function

    ''' <summary>The activation service through 081's SOAP proxy, at this library's own URL setting.</summary>
    Friend Shared Function ActivationService() As CISKey.wsPCA.ActivateCode
        Return New CISKey.wsPCA.ActivateCode With {.Url = My.Settings.EzSupportNYKey_wsPCA_ActivateCode}
    End Function

    ''' <summary>The product update service through 081's SOAP proxy, at this library's own URL setting.</summary>
    Private Shared Function UpdateService() As CISKey.wsProductUpdate.ProductUpdate
        Return New CISKey.wsProductUpdate.ProductUpdate With {.Url = My.Settings.EzSupportNYKey_wsProductUpdate_ProductUpdate}
    End Function

    Friend Sub GetSetupCodeInfo(ByRef ProdID As String, ByRef Owner As String, ByRef Serial As String, ByRef Key As String)
        Using rk As RegistryKey = Registry.CurrentUser.OpenSubKey(SetupKeyName, False)
            If rk Is Nothing Then Return
            ProdID = CStr(rk.GetValue("ProdID", ""))
            Owner = CStr(rk.GetValue("Owner", ""))
            Serial = CStr(rk.GetValue("Serial", ""))
            Key = CStr(rk.GetValue("Key", ""))
        End Using
    End Sub

    Friend Sub SaveSetupCode(ByVal ProdID As String, ByVal Owner As String, ByVal Serial As String, ByVal Key As String)
        Using rk As RegistryKey = Registry.CurrentUser.CreateSubKey(SetupKeyName)
            rk.SetValue("ProdID", ProdID)
            rk.SetValue("Owner", Owner)
            rk.SetValue("Serial", Serial)
            rk.SetValue("Key", Key)
        End Using
    End Sub
End Class
