''' <summary>
''' Selects whether listed statement transactions are all, only cleared or only uncleared.
''' </summary>
Public Enum StatementTransOptions
  All
  Cleared
  Uncleared
End Enum
