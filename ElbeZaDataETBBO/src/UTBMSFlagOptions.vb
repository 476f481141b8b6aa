''' <summary>
''' A three-state flag with fixed values: No is 0, Yes is 1 and NA is 2.
''' </summary>
Public Enum UTBMSFlagOptions
  No = 0
  Yes = 1
  NA = 2
End Enum
