Namespace Controls
Partial Class HUD1
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtPropBlockCaption As System.Windows.Forms.TextBox
    Friend WithEvents txtPropLotCaption As System.Windows.Forms.TextBox
    Friend WithEvents txtPropBlockValue As System.Windows.Forms.TextBox
    Friend WithEvents txtPropLotValue As System.Windows.Forms.TextBox
    Friend WithEvents txt403Desc As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txt204Desc As System.Windows.Forms.TextBox
    Friend WithEvents txt205Desc As System.Windows.Forms.TextBox
    Friend WithEvents txt204Payor As System.Windows.Forms.TextBox
    Friend WithEvents txt205Payor As System.Windows.Forms.TextBox
    Friend WithEvents txt206Desc As System.Windows.Forms.TextBox
    Friend WithEvents txt207Desc As System.Windows.Forms.TextBox
    Friend WithEvents txt208Desc As System.Windows.Forms.TextBox
    Friend WithEvents txt209Desc As System.Windows.Forms.TextBox
    Friend WithEvents grp200b As System.Windows.Forms.GroupBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txt215Desc As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents txt214Desc As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents txt213Desc As System.Windows.Forms.TextBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents txt219Desc As System.Windows.Forms.TextBox
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents txt218Desc As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txt217Desc As System.Windows.Forms.TextBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents txt216Desc As System.Windows.Forms.TextBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
#Region "Section 500"
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents txt509Desc As System.Windows.Forms.TextBox
    Friend WithEvents txt508Desc As System.Windows.Forms.TextBox
    Friend WithEvents txt507Desc As System.Windows.Forms.TextBox
    Friend WithEvents txt506Desc As System.Windows.Forms.TextBox
    Friend WithEvents txt505Payor As System.Windows.Forms.TextBox
    Friend WithEvents txt504Payor As System.Windows.Forms.TextBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Label101 As System.Windows.Forms.Label
#End Region
#Region "Section 500b"
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents txt519Desc As System.Windows.Forms.TextBox
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents txt518Desc As System.Windows.Forms.TextBox
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents txt517Desc As System.Windows.Forms.TextBox
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents txt516Desc As System.Windows.Forms.TextBox
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents txt515Desc As System.Windows.Forms.TextBox
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents txt514Desc As System.Windows.Forms.TextBox
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents Label112 As System.Windows.Forms.Label
    Friend WithEvents Label114 As System.Windows.Forms.Label
    Friend WithEvents txt513Desc As System.Windows.Forms.TextBox
    Friend WithEvents Label115 As System.Windows.Forms.Label
#End Region
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl603 As System.Windows.Forms.Label
    Friend WithEvents Label117 As System.Windows.Forms.Label
    Friend WithEvents Label118 As System.Windows.Forms.Label
    Friend WithEvents Label119 As System.Windows.Forms.Label
    Friend WithEvents chk206Net As System.Windows.Forms.CheckBox
    Friend WithEvents chk209Net As System.Windows.Forms.CheckBox
End Class
End Namespace
