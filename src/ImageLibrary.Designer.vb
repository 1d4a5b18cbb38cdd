Namespace My.Resources

    '''<summary>
    '''  A strongly typed resource class for looking up images.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "16.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Friend Class ImageLibrary

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Friend Sub New()
            MyBase.New()
        End Sub

        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("MelsaLor.ImageLibrary", GetType(ImageLibrary).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend Shared ReadOnly Property clipboard_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("clipboard_icon"), System.Drawing.Bitmap)
            End Get
        End Property
    End Class
End Namespace
