<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Main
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Main))
        Me.Timer_ForAutoHideOnStartup = New System.Windows.Forms.Timer()
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel_Info = New System.Windows.Forms.ToolStripStatusLabel()
        Me.NotifyIcon = New System.Windows.Forms.NotifyIcon()
        Me.ContextMenuStrip_NotifyIcon = New System.Windows.Forms.ContextMenuStrip()
        Me.AnzeigenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClipboardHistoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListeLeerenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BeendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.EinstellungenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListBox_ClipboardHistory = New System.Windows.Forms.ListBox()
        Me.ContextMenuStrip_ListBox_ClipboardHistory = New System.Windows.Forms.ContextMenuStrip()
        Me.InZwischenablageKopierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MarkiertesItemLöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ListeLeerenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer_ClipboardChecker = New System.Windows.Forms.Timer()
        Me.StatusStrip.SuspendLayout()
        Me.ContextMenuStrip_NotifyIcon.SuspendLayout()
        Me.MenuStrip.SuspendLayout()
        Me.ContextMenuStrip_ListBox_ClipboardHistory.SuspendLayout()
        Me.SuspendLayout()
        '
        'Timer_ForAutoHideOnStartup
        '
        Me.Timer_ForAutoHideOnStartup.Enabled = True
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel_Info})
        resources.ApplyResources(Me.StatusStrip, "StatusStrip")
        Me.StatusStrip.Name = "StatusStrip"
        '
        'ToolStripStatusLabel_Info
        '
        Me.ToolStripStatusLabel_Info.Name = "ToolStripStatusLabel_Info"
        resources.ApplyResources(Me.ToolStripStatusLabel_Info, "ToolStripStatusLabel_Info")
        '
        'NotifyIcon
        '
        Me.NotifyIcon.ContextMenuStrip = Me.ContextMenuStrip_NotifyIcon
        resources.ApplyResources(Me.NotifyIcon, "NotifyIcon")
        '
        'ContextMenuStrip_NotifyIcon
        '
        Me.ContextMenuStrip_NotifyIcon.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AnzeigenToolStripMenuItem, Me.ClipboardHistoryToolStripMenuItem, Me.ListeLeerenToolStripMenuItem1, Me.ToolStripSeparator1, Me.BeendenToolStripMenuItem})
        Me.ContextMenuStrip_NotifyIcon.Name = "ContextMenuStrip_NotifyIcon"
        resources.ApplyResources(Me.ContextMenuStrip_NotifyIcon, "ContextMenuStrip_NotifyIcon")
        '
        'AnzeigenToolStripMenuItem
        '
        resources.ApplyResources(Me.AnzeigenToolStripMenuItem, "AnzeigenToolStripMenuItem")
        Me.AnzeigenToolStripMenuItem.Name = "AnzeigenToolStripMenuItem"
        '
        'ClipboardHistoryToolStripMenuItem
        '
        resources.ApplyResources(Me.ClipboardHistoryToolStripMenuItem, "ClipboardHistoryToolStripMenuItem")
        Me.ClipboardHistoryToolStripMenuItem.Name = "ClipboardHistoryToolStripMenuItem"
        '
        'ListeLeerenToolStripMenuItem1
        '
        resources.ApplyResources(Me.ListeLeerenToolStripMenuItem1, "ListeLeerenToolStripMenuItem1")
        Me.ListeLeerenToolStripMenuItem1.Name = "ListeLeerenToolStripMenuItem1"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'BeendenToolStripMenuItem
        '
        resources.ApplyResources(Me.BeendenToolStripMenuItem, "BeendenToolStripMenuItem")
        Me.BeendenToolStripMenuItem.Name = "BeendenToolStripMenuItem"
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EinstellungenToolStripMenuItem})
        resources.ApplyResources(Me.MenuStrip, "MenuStrip")
        Me.MenuStrip.Name = "MenuStrip"
        '
        'EinstellungenToolStripMenuItem
        '
        resources.ApplyResources(Me.EinstellungenToolStripMenuItem, "EinstellungenToolStripMenuItem")
        Me.EinstellungenToolStripMenuItem.Name = "EinstellungenToolStripMenuItem"
        '
        'ListBox_ClipboardHistory
        '
        Me.ListBox_ClipboardHistory.ContextMenuStrip = Me.ContextMenuStrip_ListBox_ClipboardHistory
        resources.ApplyResources(Me.ListBox_ClipboardHistory, "ListBox_ClipboardHistory")
        Me.ListBox_ClipboardHistory.FormattingEnabled = True
        Me.ListBox_ClipboardHistory.Name = "ListBox_ClipboardHistory"
        Me.ListBox_ClipboardHistory.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        '
        'ContextMenuStrip_ListBox_ClipboardHistory
        '
        Me.ContextMenuStrip_ListBox_ClipboardHistory.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InZwischenablageKopierenToolStripMenuItem, Me.MarkiertesItemLöschenToolStripMenuItem, Me.ToolStripSeparator2, Me.ListeLeerenToolStripMenuItem})
        Me.ContextMenuStrip_ListBox_ClipboardHistory.Name = "ContextMenuStrip_ListBox_ClipboardHistory"
        resources.ApplyResources(Me.ContextMenuStrip_ListBox_ClipboardHistory, "ContextMenuStrip_ListBox_ClipboardHistory")
        '
        'InZwischenablageKopierenToolStripMenuItem
        '
        resources.ApplyResources(Me.InZwischenablageKopierenToolStripMenuItem, "InZwischenablageKopierenToolStripMenuItem")
        Me.InZwischenablageKopierenToolStripMenuItem.Name = "InZwischenablageKopierenToolStripMenuItem"
        '
        'MarkiertesItemLöschenToolStripMenuItem
        '
        resources.ApplyResources(Me.MarkiertesItemLöschenToolStripMenuItem, "MarkiertesItemLöschenToolStripMenuItem")
        Me.MarkiertesItemLöschenToolStripMenuItem.Name = "MarkiertesItemLöschenToolStripMenuItem"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'ListeLeerenToolStripMenuItem
        '
        resources.ApplyResources(Me.ListeLeerenToolStripMenuItem, "ListeLeerenToolStripMenuItem")
        Me.ListeLeerenToolStripMenuItem.Name = "ListeLeerenToolStripMenuItem"
        '
        'Timer_ClipboardChecker
        '
        Me.Timer_ClipboardChecker.Enabled = True
        Me.Timer_ClipboardChecker.Interval = 3500
        '
        'frm_Main
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.StatusStrip)
        Me.Controls.Add(Me.ListBox_ClipboardHistory)
        Me.Controls.Add(Me.MenuStrip)
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "frm_Main"
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.ContextMenuStrip_NotifyIcon.ResumeLayout(False)
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.ContextMenuStrip_ListBox_ClipboardHistory.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Private WithEvents Timer_ForAutoHideOnStartup As System.Windows.Forms.Timer
    Private WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Private WithEvents NotifyIcon As System.Windows.Forms.NotifyIcon
    Private WithEvents ContextMenuStrip_NotifyIcon As System.Windows.Forms.ContextMenuStrip
    Private WithEvents BeendenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Private WithEvents EinstellungenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ListBox_ClipboardHistory As System.Windows.Forms.ListBox
    Private WithEvents ToolStripStatusLabel_Info As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Timer_ClipboardChecker As System.Windows.Forms.Timer
    Private WithEvents ContextMenuStrip_ListBox_ClipboardHistory As System.Windows.Forms.ContextMenuStrip
    Private WithEvents ListeLeerenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents InZwischenablageKopierenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents AnzeigenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ClipboardHistoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents ListeLeerenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents MarkiertesItemLöschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator

End Class
