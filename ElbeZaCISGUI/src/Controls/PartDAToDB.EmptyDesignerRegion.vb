Imports ElbeZa.CIS.BO
Imports ElbeZa.CIS.Data
Imports ElbeZa.CIS.Common
Imports System.Drawing
Imports System.Data.SqlClient
Imports ElbeZa.Plugin
Imports ElbeZa.CIS.BO.Enums
Imports CIS


Namespace Controls

    Partial Public Class PartDAToDB
        Inherits System.Windows.Forms.UserControl
        Implements ICISControl


#Region " Windows Form Designer generated code "

#End Region

    End Class
End Namespace
