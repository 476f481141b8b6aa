''' <summary>
''' How IDataServer.repairDB mends a damaged database file.
''' </summary>
Public Enum RecoverOption
    RecoverandRepair
End Enum
