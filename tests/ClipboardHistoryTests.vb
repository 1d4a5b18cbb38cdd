Imports System.Reflection
Imports MelsaLor
Imports Program = MelsaLor.My

' The tests share My.Settings and the clipboard, so they run one after another in this one class.
Public Class ClipboardHistoryTests
    ' Each test starts as a new user would, with no saved settings.
    Public Sub New()
        If IO.Directory.Exists(SettingsFolder) Then IO.Directory.Delete(SettingsFolder, True)
        ' Replaces the private shared instance behind My.Settings.Default with a new MySettings,
        ' so values an earlier test set in memory do not carry over.
        GetType(Program.MySettings).GetField("defaultInstance", BindingFlags.NonPublic Or BindingFlags.Static).SetValue(Nothing, New Program.MySettings())
    End Sub

    ''' <summary>
    ''' UserConfig searches every folder below this one for user.config files.
    ''' </summary>
    Private Shared ReadOnly SettingsFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)

    ''' <summary>
    ''' Reads a non-public instance property by name, such as a control the form declares
    ''' WithEvents. It returns Object, so callers reach members like Items or PerformClick through
    ''' late binding. An unknown name makes GetProperty return Nothing and the call fail.
    ''' </summary>
    Private Shared Function Member(ByVal Form As Object, ByVal Name As String) As Object
        Return Form.GetType().GetProperty(Name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Form)
    End Function

    ''' <summary>
    ''' Calls a non-public handler directly, passing the form as sender and EventArgs.Empty when no
    ''' e is given.
    ''' </summary>
    Private Shared Sub Raise(ByVal Form As Object, ByVal Handler As String, Optional ByVal e As EventArgs = Nothing)
        Form.GetType().GetMethod(Handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Form, {Form, If(e, EventArgs.Empty)})
    End Sub

    ''' <summary>
    ''' Runs the strip's Opening handler with a fresh CancelEventArgs, so the menu items are enabled
    ''' or filled as on opening, without showing the menu.
    ''' </summary>
    Private Shared Sub OpenMenu(ByVal Form As Object, ByVal Menu As String)
        Raise(Form, Menu & "_Opening", New ComponentModel.CancelEventArgs())
    End Sub

    ''' <summary>
    ''' Each entry is cast to String, so a list holding any other type would throw here.
    ''' </summary>
    Private Shared Function Items(ByVal Form As Object) As String()
        Return CType(Member(Form, "ListBox_ClipboardHistory"), ListBox).Items.Cast(Of String)().ToArray()
    End Function

    ''' <summary>
    ''' One direct tick stands in for the timer firing. With MaxItems 2 and "eins" captured,
    ''' capturing "zwei" returns {"zwei", "eins"}.
    ''' </summary>
    Private Shared Function Capture(ByVal Form As Object, ByVal Text As String) As String()
        Clipboard.SetText(Text)
        Raise(Form, "Timer_ClipboardChecker_Tick")
        Return Items(Form)
    End Function

    ''' <summary>
    ''' The Object argument is converted to frm_Main on return.
    ''' </summary>
    Private Shared Function Opened(ByVal Form As Object) As frm_Main
        Form.Show()
        Return Form
    End Function

    ' Ends a form made by a test as "Beenden" does, and stops its timers, which the form never
    ' disposes.
    Private Shared Sub Quit(ByVal Form As Object)
        Member(Form, "BeendenToolStripMenuItem").PerformClick()
        Member(Form, "Timer_ForAutoHideOnStartup").Dispose()
        Member(Form, "Timer_ClipboardChecker").Dispose()
    End Sub

    ' Starts the program as its Sub Main does, runs the check about a second after the start, and
    ' then clicks "Beenden".
    Private Shared Sub RunProgram(ByVal WhileRunning As Action(Of frm_Main))
        Dim Failure As Exception = Nothing
        ' Created before Application.Run, so its first tick comes about a second after the message
        ' loop starts.
        Dim Check As New Timer With {.Interval = 1000, .Enabled = True}
        AddHandler Check.Tick, Sub()
                                   ' Stopped first so the check runs only once.
                                   Check.Stop()
                                   Try
                                       WhileRunning(Program.MyProject.Forms.frm_Main)
                                   Catch ex As Exception
                                       ' Kept rather than thrown, so the message loop is not
                                       ' broken and Quit still ends the program; it is thrown
                                       ' again after Run returns.
                                       Failure = ex
                                   End Try
                                   Quit(Program.MyProject.Forms.frm_Main)
                               End Sub
        ' Blocks until Quit ends the program.
        Program.MyProject.Application.Run(New String() {})
        Check.Dispose()
        If Failure IsNot Nothing Then Throw New Exception("Check failed while running", Failure)
    End Sub

    Private Shared Function UserConfig() As String
        ' Joins the text of all matching files; with none it returns an empty string.
        Return String.Concat(IO.Directory.GetFiles(SettingsFolder, "user.config", IO.SearchOption.AllDirectories).Select(AddressOf IO.File.ReadAllText))
    End Function

    <Fact>
    Public Sub Start_HidesTheWindowAndKeepsTheTrayIcon()
        RunProgram(Sub(Form)
                       Assert.False(Form.Visible)
                       Assert.True(Member(Form, "NotifyIcon").Visible)
                   End Sub)
    End Sub

    <Fact>
    Public Sub Exit_SavesTheHistoryEncryptedAndTheNextStartRestoresIt()
        Dim Texts = {"Erster Eintrag", "Größe und Maß", "Dritter"}
        RunProgram(Sub(Form) Member(Form, "ListBox_ClipboardHistory").Items.AddRange(Texts))

        Dim Saved = UserConfig()
        Assert.Contains("DummyValue", Saved)
        ' Saved is a String, so the predicate gets each character, ignores it and fails if any
        ' plain entry appears in the file.
        Assert.DoesNotContain(Saved, Function(Text) Texts.Any(Function(Entry) Saved.Contains(Entry)))
        ' Rereads from disk, so the checks below see what was saved and not what is in memory.
        Program.MySettings.Default.Reload()
        Assert.Equal("de", Program.MySettings.Default.Language)
        ' The second start must list the entries in their saved order.
        RunProgram(Sub(Form) Assert.Equal(Texts, Items(Form)))
    End Sub

    <Fact>
    Public Sub Exit_WithSavingOff_StoresNothingAndTheNextStartListsNothing()
        Program.MySettings.Default.SaveItemsOnShutdown = False
        RunProgram(Sub(Form) Member(Form, "ListBox_ClipboardHistory").Items.Add("Geheim"))

        Program.MySettings.Default.Reload()
        ' Only the "DummyValue" entry is stored.
        Assert.Equal({"DummyValue"}, Program.MySettings.Default.SavedItems.Cast(Of String)())
        RunProgram(Sub(Form) Assert.Empty(Items(Form)))
    End Sub

    <Fact>
    Public Sub Capture_AddsNewTextOnTopOnceAndKeepsMaxItems()
        Program.MySettings.Default.MaxItems = 2
        Dim Form = Opened(New frm_Main())
        Capture(Form, "eins")
        Assert.Equal({"zwei", "eins"}, Capture(Form, "zwei"))
        ' Text already in the list is neither added again nor moved to the top.
        Assert.Equal({"zwei", "eins"}, Capture(Form, "eins"))
        ' "drei" goes on top and "eins" drops out to keep two entries.
        Assert.Equal({"drei", "zwei"}, Capture(Form, "drei"))
        Dim Status = Member(Form, "ToolStripStatusLabel_Info")
        Assert.StartsWith("Clipboard zuletzt geprüft: ", Status.Text)
        Program.MySettings.Default.Language = "en"
        ' The status text follows Language at each tick. "de" gives German, "en" English, and "fr"
        ' leaves it empty.
        Capture(Form, "drei")
        Assert.StartsWith("Clipboard last checked: ", Status.Text)
        Program.MySettings.Default.Language = "fr"
        Capture(Form, "drei")
        Assert.Equal("", Status.Text)
        Quit(Form)
    End Sub

    <Fact>
    Public Sub CopyBack_NeedsExactlyOneSelectedEntry()
        Dim Form = Opened(New frm_Main())
        Dim List = Member(Form, "ListBox_ClipboardHistory")
        Dim Copy = Member(Form, "InZwischenablageKopierenToolStripMenuItem")
        Dim Delete = Member(Form, "MarkiertesItemLöschenToolStripMenuItem")
        List.Items.AddRange({"oben", "mitte", "unten"})
        OpenMenu(Form, "ContextMenuStrip_ListBox_ClipboardHistory")
        Assert.False(Copy.Enabled)
        Assert.False(Delete.Enabled)

        ' Exactly one entry is selected, so both items are enabled.
        List.SetSelected(1, True)
        OpenMenu(Form, "ContextMenuStrip_ListBox_ClipboardHistory")
        Assert.True(Copy.Enabled)
        Copy.PerformClick()
        Assert.Equal("mitte", Clipboard.GetText())
        List.ClearSelected()
        List.SetSelected(2, True)
        ' Double-clicking copies the selected entry.
        Raise(Form, "ListBox_ClipboardHistory_MouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0))
        Assert.Equal("unten", Clipboard.GetText())

        ' Index 2 is still selected, so two entries are selected: copying is disabled, deleting
        ' stays enabled.
        List.SetSelected(0, True)
        OpenMenu(Form, "ContextMenuStrip_ListBox_ClipboardHistory")
        Assert.False(Copy.Enabled)
        Assert.True(Delete.Enabled)
        Quit(Form)
    End Sub

    <Fact>
    Public Sub Delete_RemovesAllSelectedEntries()
        Dim Form = Opened(New frm_Main())
        Dim List = Member(Form, "ListBox_ClipboardHistory")
        List.Items.AddRange({"a", "b", "c"})
        List.SetSelected(0, True)
        List.SetSelected(2, True)
        ' Every selected entry is removed, here indices 0 and 2.
        Member(Form, "MarkiertesItemLöschenToolStripMenuItem").PerformClick()
        Assert.Equal({"b"}, Items(Form))
        Quit(Form)
    End Sub

    <Fact>
    Public Sub Clear_EmptiesTheListFromBothMenus()
        Dim Form = Opened(New frm_Main())
        ' Both clear items are checked, each on a refilled list.
        For Each Item In {"ListeLeerenToolStripMenuItem", "ListeLeerenToolStripMenuItem1"}
            Member(Form, "ListBox_ClipboardHistory").Items.AddRange({"a", "b"})
            Member(Form, Item).PerformClick()
            Assert.Empty(Items(Form))
        Next
        Quit(Form)
    End Sub

    <Fact>
    Public Sub Tray_ShowsTheWindowAndCopiesFromTheHistoryMenu()
        Dim Form = Opened(New frm_Main())
        ' Closing by the user only hides the form; it stays undisposed.
        Form.Close()
        Assert.False(Form.Visible)
        Assert.False(Form.IsDisposed)
        ' A shutdown close must not be cancelled and must save the list. Index 1 of SavedItems
        ' holds the encrypted entry after "DummyValue".
        Dim SessionEnd As New FormClosingEventArgs(CloseReason.WindowsShutDown, False)
        Member(Form, "ListBox_ClipboardHistory").Items.Add("gesichert")
        Raise(Form, "frm_Main_FormClosing", SessionEnd)
        Assert.False(SessionEnd.Cancel)
        Assert.Equal("gesichert", EnDecrypting.Decrypt(Program.MySettings.Default.SavedItems(1)))
        Member(Form, "ListBox_ClipboardHistory").Items.Clear()
        Member(Form, "AnzeigenToolStripMenuItem").PerformClick()
        Assert.True(Form.Visible)
        Form.Hide()
        Raise(Form, "NotifyIcon_MouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))
        Assert.True(Form.Visible)

        Member(Form, "ListBox_ClipboardHistory").Items.AddRange({"neu", "alt"})
        OpenMenu(Form, "ContextMenuStrip_NotifyIcon")
        ' The history submenu is built on Opening from the list, in list order, each item with an
        ' image.
        Dim History = CType(Member(Form, "ClipboardHistoryToolStripMenuItem"), ToolStripMenuItem).DropDownItems.Cast(Of ToolStripItem)()
        Assert.Equal({"neu", "alt"}, History.Select(Function(Item) Item.Text))
        Assert.All(History, Sub(Item) Assert.NotNull(Item.Image))
        ' Clicking an entry copies its text.
        History.Last().PerformClick()
        Assert.Equal("alt", Clipboard.GetText())
        Quit(Form)
    End Sub

    <Fact>
    Public Sub Settings_OpenFromTheMenuAndChangeWhatTheWindowDoes()
        Dim Form = Opened(New frm_Main())
        Member(Form, "ListBox_ClipboardHistory").Items.AddRange({"b", "a"})
        Member(Form, "EinstellungenToolStripMenuItem").PerformClick()
        ' The menu click shows the default instance of frm_Settings.
        Dim Settings = Program.MyProject.Forms.frm_Settings
        Assert.True(Settings.Visible)
        Member(Settings, "NumericUpDown_MaxItems").Value = 2
        ' Selecting raises SelectedIndexChanged, which writes the language binding at once.
        Member(Settings, "ComboBox_Language").SelectedItem = "en"
        Member(Settings, "CheckBox_SaveItemsOnShutdown").Checked = False
        ' The lower MaxItems is applied at the next capture: {"c", "b", "a"} is cut to {"c", "b"}.
        Assert.Equal({"c", "b"}, Capture(Form, "c"))
        Assert.StartsWith("Clipboard last checked: ", Member(Form, "ToolStripStatusLabel_Info").Text)
        Quit(Form)
        ' With saving switched off in the dialog, quitting stores only "DummyValue".
        Assert.Equal({"DummyValue"}, Program.MySettings.Default.SavedItems.Cast(Of String)())
        Settings.Close()
    End Sub
End Class
