''' <summary>
''' Selects whether a filter takes all, only active or only inactive records.
''' </summary>
Public Enum ActiveFilterOptions
  All
  Active
  InActive
End Enum
