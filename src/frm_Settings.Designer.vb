<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Settings
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label_SaveItemsOnShutdown = New System.Windows.Forms.Label()
        Me.CheckBox_SaveItemsOnShutdown = New System.Windows.Forms.CheckBox()
        Me.Label_MaxItems = New System.Windows.Forms.Label()
        Me.NumericUpDown_MaxItems = New System.Windows.Forms.NumericUpDown()
        Me.Label_Language = New System.Windows.Forms.Label()
        Me.ComboBox_Language = New System.Windows.Forms.ComboBox()
        CType(Me.NumericUpDown_MaxItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label_SaveItemsOnShutdown
        '
        Me.Label_SaveItemsOnShutdown.AutoSize = True
        Me.Label_SaveItemsOnShutdown.Location = New System.Drawing.Point(12, 15)
        Me.Label_SaveItemsOnShutdown.Name = "Label_SaveItemsOnShutdown"
        Me.Label_SaveItemsOnShutdown.Text = "Liste beim Beenden speichern"
        '
        'CheckBox_SaveItemsOnShutdown
        '
        Me.CheckBox_SaveItemsOnShutdown.Checked = Global.MelsaLor.My.MySettings.Default.SaveItemsOnShutdown
        Me.CheckBox_SaveItemsOnShutdown.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.MelsaLor.My.MySettings.Default, "SaveItemsOnShutdown", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox_SaveItemsOnShutdown.Location = New System.Drawing.Point(200, 12)
        Me.CheckBox_SaveItemsOnShutdown.Name = "CheckBox_SaveItemsOnShutdown"
        Me.CheckBox_SaveItemsOnShutdown.Size = New System.Drawing.Size(20, 20)
        '
        'Label_MaxItems
        '
        Me.Label_MaxItems.AutoSize = True
        Me.Label_MaxItems.Location = New System.Drawing.Point(12, 43)
        Me.Label_MaxItems.Name = "Label_MaxItems"
        Me.Label_MaxItems.Text = "Maximale Anzahl Items"
        '
        'NumericUpDown_MaxItems
        '
        Me.NumericUpDown_MaxItems.DataBindings.Add(New System.Windows.Forms.Binding("Value", Global.MelsaLor.My.MySettings.Default, "MaxItems", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.NumericUpDown_MaxItems.Location = New System.Drawing.Point(200, 40)
        Me.NumericUpDown_MaxItems.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown_MaxItems.Name = "NumericUpDown_MaxItems"
        Me.NumericUpDown_MaxItems.Size = New System.Drawing.Size(80, 20)
        Me.NumericUpDown_MaxItems.Value = Global.MelsaLor.My.MySettings.Default.MaxItems
        '
        'Label_Language
        '
        Me.Label_Language.AutoSize = True
        Me.Label_Language.Location = New System.Drawing.Point(12, 71)
        Me.Label_Language.Name = "Label_Language"
        Me.Label_Language.Text = "Sprache"
        '
        'ComboBox_Language
        '
        Me.ComboBox_Language.DataBindings.Add(New System.Windows.Forms.Binding("Text", Global.MelsaLor.My.MySettings.Default, "Language", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ComboBox_Language.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Language.Items.AddRange(New Object() {"de", "en"})
        Me.ComboBox_Language.Location = New System.Drawing.Point(200, 68)
        Me.ComboBox_Language.Name = "ComboBox_Language"
        Me.ComboBox_Language.Size = New System.Drawing.Size(80, 21)
        Me.ComboBox_Language.Text = Global.MelsaLor.My.MySettings.Default.Language
        '
        'frm_Settings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(300, 104)
        Me.Controls.Add(Me.Label_SaveItemsOnShutdown)
        Me.Controls.Add(Me.CheckBox_SaveItemsOnShutdown)
        Me.Controls.Add(Me.Label_MaxItems)
        Me.Controls.Add(Me.NumericUpDown_MaxItems)
        Me.Controls.Add(Me.Label_Language)
        Me.Controls.Add(Me.ComboBox_Language)
        Me.Name = "frm_Settings"
        Me.Text = "Einstellungen"
        CType(Me.NumericUpDown_MaxItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Private WithEvents Label_SaveItemsOnShutdown As System.Windows.Forms.Label
    Private WithEvents CheckBox_SaveItemsOnShutdown As System.Windows.Forms.CheckBox
    Private WithEvents Label_MaxItems As System.Windows.Forms.Label
    Private WithEvents NumericUpDown_MaxItems As System.Windows.Forms.NumericUpDown
    Private WithEvents Label_Language As System.Windows.Forms.Label
    Private WithEvents ComboBox_Language As System.Windows.Forms.ComboBox
End Class
