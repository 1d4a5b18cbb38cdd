Friend NotInheritable Class frm_Settings
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub ComboBox_Language_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBox_Language.SelectedIndexChanged
        ' Mono raises no TextChanged for a DropDownList, so the binding is written here.
        ComboBox_Language.DataBindings("Text").WriteValue()
    End Sub
End Class
