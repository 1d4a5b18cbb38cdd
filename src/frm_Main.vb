' Keeps a history of text copied to the clipboard, shown in a list box and in a tray icon menu. A
' timer polls the clipboard, puts new text at the top of the list and trims the list to a
' configured maximum. The tray submenu is rebuilt from the list each time that menu opens. When
' saving on shutdown is enabled, the list is written encrypted into settings when the program
' really exits, and decrypted back on load, with a marker entry stored first.
Imports System.ComponentModel

Friend NotInheritable Class frm_Main
    Private ResourceManager As New System.ComponentModel.ComponentResourceManager(GetType(frm_Main))
    ''' <summary>
    ''' Only the exit menu item sets this, so that FormClosing lets the close go ahead instead of
    ''' hiding the window.
    ''' </summary>
    Private IsReallyCloseAction As Boolean = False
    ''' <summary>
    ''' This and the next field feed the status label and keep their default DateTime until the
    ''' first insert or tick sets them.
    ''' </summary>
    Private LastItemAdded As DateTime
    Private LastClipboardCheckDone As DateTime

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub frm_Main_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        If My.Settings.SaveItemsOnShutdown = True Then
            For Each Item In My.Settings.SavedItems
                ' The marker entry is stored unencrypted, so it is skipped before decrypting.
                ' Entries were saved in list order, so the newest item comes back on top.
                If Not Item = "DummyValue" Then ListBox_ClipboardHistory.Items.Add(EnDecrypting.Decrypt(Item))
            Next
        End If
    End Sub

    ''' <summary>
    ''' Hides the form once after startup, then stops and disposes the timer so this never runs
    ''' again.
    ''' </summary>
    Private Sub Timer_ForAutoHideOnStartup_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer_ForAutoHideOnStartup.Tick
        Me.Hide()
        Timer_ForAutoHideOnStartup.Stop()
        Timer_ForAutoHideOnStartup.Dispose()
    End Sub

    Private Sub frm_Main_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' Closing the window only hides it to the tray. The program really exits after the exit
        ' menu item has set the flag, or when the close comes from elsewhere, such as a log off.
        If IsReallyCloseAction = False AndAlso e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Me.Hide()
        Else
            NotifyIcon.Visible = False

            If My.Settings.SaveItemsOnShutdown = True Then
                My.Settings.SavedItems.Clear()
                ' The marker goes in first and load skips it, so the saved collection always holds
                ' at least one entry, even when the list is empty.
                My.Settings.SavedItems.Add("DummyValue")

                For Each Item As String In ListBox_ClipboardHistory.Items
                    My.Settings.SavedItems.Add(EnDecrypting.Encrypt(Item))
                Next
            End If
        End If
    End Sub

    Private Sub BeendenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BeendenToolStripMenuItem.Click
        IsReallyCloseAction = True
        Me.Close()
    End Sub

    Private Sub EinstellungenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles EinstellungenToolStripMenuItem.Click
        frm_Settings.Show()
    End Sub

    Private Sub Timer_ClipboardChecker_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer_ClipboardChecker.Tick
        ' Text already anywhere in the list is neither added again nor moved to the top, so every
        ' entry is unique.
        If Clipboard.ContainsText = True AndAlso Not ListBox_ClipboardHistory.Items.Contains(Clipboard.GetText) Then
            ListBox_ClipboardHistory.Items.Insert(0, Clipboard.GetText)
            LastItemAdded = Now
            Me.Refresh()

            If ListBox_ClipboardHistory.Items.Count > My.Settings.MaxItems Then
                ' This counts down from the last index to MaxItems, so earlier indices stay valid
                ' while items are removed. For example, with MaxItems 10 and 11 items, only index
                ' 10, the oldest, is removed. Removing by value hits that same item because
                ' entries are unique.
                For i = ListBox_ClipboardHistory.Items.Count - 1 To Convert.ToInt32(My.Settings.MaxItems) Step -1
                    ListBox_ClipboardHistory.Items.Remove(ListBox_ClipboardHistory.Items.Item(i).ToString)
                Next
            End If
        End If

        ' The status text is refreshed on every tick, even when nothing new was added.
        LastClipboardCheckDone = Now
        ToolStripStatusLabel_Info.Text = Get_ToolStripStatusLabel_Info_Text()
    End Sub

    Private Sub ContextMenuStrip_ListBox_ClipboardHistory_Opening(ByVal sender As Object, ByVal e As CancelEventArgs) Handles ContextMenuStrip_ListBox_ClipboardHistory.Opening
        ' Copying needs exactly one selected item, while deleting needs at least one.
        InZwischenablageKopierenToolStripMenuItem.Enabled = (ListBox_ClipboardHistory.SelectedItems.Count = 1)
        MarkiertesItemLöschenToolStripMenuItem.Enabled = Not (ListBox_ClipboardHistory.SelectedItems.Count = 0)
    End Sub

    Private Sub InZwischenablageKopierenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles InZwischenablageKopierenToolStripMenuItem.Click
        Clipboard.SetText(ListBox_ClipboardHistory.SelectedItem.ToString)
    End Sub

    Private Sub ListeLeerenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ListeLeerenToolStripMenuItem.Click
        ListBox_ClipboardHistory.Items.Clear()
        ' Clears the tray submenu too, although it is rebuilt from the list whenever the tray menu
        ' opens.
        ClipboardHistoryToolStripMenuItem.DropDownItems.Clear()
        Me.Refresh()
    End Sub

    Private Sub ListBox_ClipboardHistory_MouseDoubleClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles ListBox_ClipboardHistory.MouseDoubleClick
        If ListBox_ClipboardHistory.SelectedItems.Count = 1 Then
            Clipboard.SetText(ListBox_ClipboardHistory.SelectedItem.ToString)
        End If
    End Sub

    Private Sub AnzeigenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AnzeigenToolStripMenuItem.Click
        Me.Show()
        Me.BringToFront()
    End Sub

    Private Sub HandleClipboardHistoryDropDownItemClicked(ByVal sender As Object, ByVal e As EventArgs)
        ' The clicked item's text was set from a history entry, and its ToString returns that
        ' text.
        Clipboard.SetText(sender.ToString)
    End Sub

    Private Sub ListeLeerenToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ListeLeerenToolStripMenuItem1.Click
        ListBox_ClipboardHistory.Items.Clear()
        ClipboardHistoryToolStripMenuItem.DropDownItems.Clear()
        Me.Refresh()
    End Sub

    Private Function Get_ToolStripStatusLabel_Info_Text() As String
        ' Any language setting other than de or en leaves the status label empty.
        If My.Settings.Language = "de" Then
            Return "Clipboard zuletzt geprüft: " & LastClipboardCheckDone.ToString & ", Letztes Item hinzugefügt: " & LastItemAdded.ToString & ", Anzahl Items: " & ListBox_ClipboardHistory.Items.Count.ToString
        ElseIf My.Settings.Language = "en" Then
            Return "Clipboard last checked: " & LastClipboardCheckDone.ToString & ", Last item added: " & LastItemAdded.ToString & ", Item count: " & ListBox_ClipboardHistory.Items.Count.ToString
        Else
            Return ""
        End If
    End Function

    Private Sub NotifyIcon_MouseDoubleClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles NotifyIcon.MouseDoubleClick
        Me.Show()
        Me.BringToFront()
    End Sub

    Private Sub ContextMenuStrip_NotifyIcon_Opening(ByVal sender As Object, ByVal e As CancelEventArgs) Handles ContextMenuStrip_NotifyIcon.Opening
        ' Clears the submenu before refilling it so entries are not doubled across openings.
        ClipboardHistoryToolStripMenuItem.DropDownItems.Clear()

        For Each Item As String In ListBox_ClipboardHistory.Items
            ClipboardHistoryToolStripMenuItem.DropDownItems.Add(Item, My.Resources.ImageLibrary.clipboard_icon, AddressOf HandleClipboardHistoryDropDownItemClicked)
        Next
    End Sub

    Private Sub MarkiertesItemLöschenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MarkiertesItemLöschenToolStripMenuItem.Click
        ' Works on a copy of the selection, because removing items changes SelectedItems while it
        ' is being enumerated.
        For Each Item As String In New ArrayList(ListBox_ClipboardHistory.SelectedItems)
            ListBox_ClipboardHistory.Items.Remove(Item)
        Next
    End Sub

    Private Sub frm_Main_ResizeBegin(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ResizeBegin
        ' Suspends list drawing while the form resizes. It is paired with EndUpdate in ResizeEnd.
        ListBox_ClipboardHistory.BeginUpdate()
    End Sub

    Private Sub frm_Main_ResizeEnd(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ResizeEnd
        ListBox_ClipboardHistory.EndUpdate()
    End Sub
End Class
