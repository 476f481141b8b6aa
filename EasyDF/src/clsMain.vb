Imports Microsoft.Win32

''' <summary>
''' Divorce Financials licence: the setup code (product ID, owner, serial, key) saved on this machine
''' by CodeSetup is checked through ESKeyLib. Without a valid key the program runs in demo mode.
''' </summary>
Public Class clsMain

    Private Const SetupKeyName As String = "Software\ValdaLor\DF\Setup"

    Public Enum EDFModules
        DFLiteCIS = 1
        DFSync = 2
    End Enum

    ''' <summary>The revision of this install, which the product update service compares with its latest.</summary>
    Public Const cCURRENT_REVISION_NUM As Integer = 1

    Public Event OnUpdatePathFound(ByVal Message As String, ByVal Path As String)
    Public Event OnHardUpdateKey(ByVal Path As String)

    ''' <summary>
    ''' Message goes to the status bar; ErrMsg is shown to the user when not empty (only when a
    ''' stored setup code is invalid).
    ''' </summary>
    Public Function IsPracticeValid(ByVal DFMod As EDFModules, ByRef Message As String, ByRef ErrMsg As String, _
                                    Optional ByRef RenewalAvailable As Boolean = False) As Boolean
        Dim ProdID As String = "", Owner As String = "", Serial As String = "", Key As String = ""
        RenewalAvailable = False
        GetSetupCodeInfo(ProdID, Owner, Serial, Key)

        If New ESKeyLib.cOwnerRegistration().IsKeyOK(Key, Owner, Serial.Replace("-", ""), "<PRODUCT_KEY_CODE>") Then
            Message = "Licensed To: " & Owner & "."
            Return True
        End If

        Message = "Demo Version."
        If (Key & Owner & Serial).Trim.Length > 0 Then
            ErrMsg = "Invalid setup code. Application will run in demo mode."
        End If
        Return False
    End Function

    ''' <summary>A renewal is asked for only by a licensed install whose licence expires.</summary>
    Public Function GetRenewalCode(ByRef IsRenewalBfrExpired As Boolean) As String
        Dim Renewal As Boolean = False
        IsRenewalBfrExpired = False
        If IsPracticeValid(EDFModules.DFLiteCIS, "", "", Renewal) AndAlso Renewal Then
            Dim ProdID As String = "", Owner As String = "", Serial As String = "", Key As String = ""
            GetSetupCodeInfo(ProdID, Owner, Serial, Key)
            IsRenewalBfrExpired = True
            Return ActivationService().GetRenewalCode(ProdID, CISKey.wsPCA.ValdaLorProductLine.EDF)
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Asks the product update service for the latest version; only a licensed install may.
    ''' Raises OnUpdatePathFound when the service names one.
    ''' </summary>
    Public Function GetProductUpdatePath() As String
        If Not IsPracticeValid(EDFModules.DFLiteCIS, "", "") Then Return ""
        Dim Version As CISKey.wsProductUpdate.VersionStructure = UpdateService().GetLatestUpdate(CISKey.wsProductUpdate.ValdaLorAppCode.EDF200, cCURRENT_REVISION_NUM)
        If Not Version.NewVersionAvailable Then Return ""
        RaiseEvent OnUpdatePathFound(Version.PLClientMsg, Version.PLUpdatePath)
        Return Version.PLUpdatePath
    End Function

    ''' <summary>The activation service through 081's SOAP proxy, at this library's own URL setting.</summary>
    Friend Shared Function ActivationService() As CISKey.wsPCA.ActivateCode
        Return New CISKey.wsPCA.ActivateCode With {.Url = My.Settings.EasyDF_wsPCA_ActivateCode}
    End Function

    ''' <summary>The product update service through 081's SOAP proxy, at this library's own URL setting.</summary>
    Private Shared Function UpdateService() As CISKey.wsProductUpdate.ProductUpdate
        Return New CISKey.wsProductUpdate.ProductUpdate With {.Url = My.Settings.EasyDF_wsProductUpdate_ProductUpdate}
    End Function

    ''' <summary>Raises OnHardUpdateKey with the update path; any failure stops it here.</summary>
    Public Sub SetHardUpdateKeyIfExsits()
        Try
            RaiseEvent OnHardUpdateKey(GetProductUpdatePath())
        Catch ex As Exception
        End Try
    End Sub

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
