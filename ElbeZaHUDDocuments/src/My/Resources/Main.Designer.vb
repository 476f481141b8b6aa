Namespace My.Resources

<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"), _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
 Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
Friend Class Main

    Private Shared resourceMan As Global.System.Resources.ResourceManager

    Private Shared resourceCulture As Global.System.Globalization.CultureInfo

    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
    Friend Sub New()
        MyBase.New()
    End Sub

    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
        Get
            If Object.ReferenceEquals(resourceMan, Nothing) Then
                Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("ElbeZa.HUD.Main", GetType(Main).Assembly)
                resourceMan = temp
            End If
            Return resourceMan
        End Get
    End Property

    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
        Get
            Return resourceCulture
        End Get
        Set(ByVal value As Global.System.Globalization.CultureInfo)
            resourceCulture = value
        End Set
    End Property

    Friend Shared ReadOnly Property find() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("find", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    Friend Shared ReadOnly Property imgAdd() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("imgAdd", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    Friend Shared ReadOnly Property imgCheckBox() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("imgCheckBox", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    Friend Shared ReadOnly Property imgDelete() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("imgDelete", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    Friend Shared ReadOnly Property imgHelp() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("imgHelp", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    Friend Shared ReadOnly Property imgSave() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("imgSave", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    Friend Shared ReadOnly Property imgTextbox() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("imgTextbox", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    Friend Shared ReadOnly Property spellcheck() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("spellcheck", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property
End Class
End Namespace
