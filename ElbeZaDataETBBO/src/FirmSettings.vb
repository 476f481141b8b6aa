''' <summary>
''' Keys of the FirmSettings rows (KeyID holds the member name).
''' </summary>
Public Class FirmSettings

    Public Enum FirmSettingsOptions
        PrintFundsRecd = 1
        PrintTaskDescOption = 2
    End Enum

End Class
