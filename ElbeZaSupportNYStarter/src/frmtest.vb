' Declares the frmtest class, which defines no members here, with the TXTextControl namespace
' imported.
Imports TXTextControl

Public Class frmtest

End Class
