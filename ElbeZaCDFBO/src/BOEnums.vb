''' <summary>
''' Filter choices for records by active state and transactions by cleared state.
''' </summary>
Public Enum ActiveFilterOptions
    All
    Active
    InActive
End Enum

Public Enum StatementTransOptions
    All
    Cleared
    Uncleared
End Enum
