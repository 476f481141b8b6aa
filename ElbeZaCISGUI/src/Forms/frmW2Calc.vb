' Declares frmW2Calc inside the Forms namespace, with no members, fields or behavior.
Namespace Forms
Public Class frmW2Calc

End Class
End Namespace
