Imports System.Globalization
Imports System.IO
Imports System.Threading
Imports ZensaVan.Tests.Modal

''' <summary>
''' The main window's jobs, through FormMainWindow opened on a tab as FormStartUp opens it (here
''' without waiting for it to close), in English.
''' </summary>
Public Class MainWindowTests
    Implements IDisposable

    ''' <summary>
    ''' A relative key path that the tests open under both LocalMachine and CurrentUser.
    ''' </summary>
    Const RunKey As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Run"
    Const OnceKey As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\RunOnce"
    ''' <summary>
    ''' Every window a test opens, so Dispose can close the ones still open.
    ''' </summary>
    Private ReadOnly opened As New List(Of FormMainWindow)

    ''' <summary>
    ''' Runs before each test: English strings for the message assertions, and the Run, RunOnce and
    ''' Desktop layout that the windows read and write.
    ''' </summary>
    Public Sub New()
        Localizer.modeJP = False
        Thread.CurrentThread.CurrentUICulture = New CultureInfo("en")
        LayOutWindowsDefaults()
    End Sub

    ''' <summary>
    ''' The tab is chosen before Show, so the window opens on it. Indexes 0 to 3 are the four
    ''' startup lists, 4 holds the shell verb, CHM zone and shortcut controls, and 5 is the about
    ''' page.
    ''' </summary>
    Private Function Open(Optional tab As Integer = 0) As FormMainWindow
        Dim w As New FormMainWindow
        w.TabControl1.SelectedIndex = tab
        w.Show()
        opened.Add(w)
        Return w
    End Function

    ''' <summary>
    ''' Clears the selection first, so exactly one row is selected. Single fails the test at once if
    ''' the name is missing or appears twice.
    ''' </summary>
    Private Shared Sub Pick(lv As ListView, name As String)
        lv.SelectedItems.Clear()
        lv.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = name).Selected = True
    End Sub

    ''' <summary>
    ''' Nothing reaches the registry until OK is pressed. The one message box it shows is answered,
    ''' and its text is left in Modal.Messages for the caller to check.
    ''' </summary>
    Private Shared Sub Apply(w As FormMainWindow)
        Using New Modal(Answer(DialogResult.OK))
            w.ButtonOK.PerformClick()
        End Using
    End Sub

    ''' <summary>
    ''' Returns sorted "name=value" strings, so a key's whole contents compare as one ordered array
    ''' whatever order the registry lists them in.
    ''' </summary>
    Private Shared Function Values(hive As RegistryKey, name As String) As String()
        Using k = hive.OpenSubKey(name)
            Return k.GetValueNames.OrderBy(Function(n) n).Select(Function(n) n & "=" & CStr(k.GetValue(n))).ToArray
        End Using
    End Function

    <Fact>
    Public Sub StartupTabsListTheValuesOfTheirKeys()
        ' Key i goes with list i below: LocalMachine Run and RunOnce, then CurrentUser Run and
        ' RunOnce.
        Dim keys = {Tuple.Create(Registry.LocalMachine, RunKey), Tuple.Create(Registry.LocalMachine, OnceKey),
                    Tuple.Create(Registry.CurrentUser, RunKey), Tuple.Create(Registry.CurrentUser, OnceKey)}
        For i = 0 To 3
            ' FreshKey empties the key first, so each list must show only the one value written
            ' here, for example Item2 with cmd2.exe under CurrentUser Run.
            Using k = FreshKey(keys(i).Item1, keys(i).Item2)
                k.SetValue("Item" & i, "cmd" & i & ".exe")
            End Using
        Next
        ' The keys are written before the window opens, and the lists are checked without any
        ' refresh.
        Dim w = Open()
        Dim lists = {w.ListView_AL_RUN, w.ListView_AL_ONCE, w.ListView_KO_RUN, w.ListView_KO_ONCE}
        For i = 0 To 3
            Dim row = lists(i).Items.Cast(Of ListViewItem).Single
            Assert.Equal({"Item" & i, "cmd" & i & ".exe"}, {row.Text, row.SubItems(1).Text})
        Next
    End Sub

    <Fact>
    Public Sub AddEditDeleteThenApplyRewritesTheKey()
        Using k = FreshKey(Registry.CurrentUser, RunKey)
            k.SetValue("Keep", "keep.exe")
            k.SetValue("Old", "old.exe")
            k.SetValue("Gone", "gone.exe")
        End Using
        ' Tab 2 is the CurrentUser Run list.
        Dim w = Open(2)
        Dim lv = w.ListView_KO_RUN
        ' The Add button opens the add/edit dialog, which the Item stage fills and confirms.
        Using New Modal(Item("New", "new.exe"))
            w.ButtonAdd_KO_RUN.PerformClick()
        End Using
        Pick(lv, "Old")
        ' Editing Old under a new name must leave Renamed and no Old after Apply.
        Using New Modal(Item("Renamed", "renamed.exe"))
            w.ButtonEdit_KO_RUN.PerformClick()
        End Using
        ' Keeping the name only changes the command; the item is not its own duplicate.
        Pick(lv, "Keep")
        Using New Modal(Item("Keep", "keep2.exe"))
            w.ButtonEdit_KO_RUN.PerformClick()
        End Using
        ' Delete asks for confirmation first, and the OK answer removes Gone from the list.
        Pick(lv, "Gone")
        Using New Modal(Answer(DialogResult.OK))
            w.ButtonDel_KO_RUN.PerformClick()
        End Using
        ' Expected end state: Keep with its new command, New added, Old renamed and Gone removed.
        ' The key holds only these three values.
        Apply(w)
        Assert.Equal("Setting to the registry has been completed.", Modal.Messages.Single)
        Assert.Equal({"Keep=keep2.exe", "New=new.exe", "Renamed=renamed.exe"}, Values(Registry.CurrentUser, RunKey))
    End Sub

    <Fact>
    Public Sub BinaryAndMultiStringValuesAreNotListedAndApplyKeepsThem()
        ' One binary value and one multi-string value sit beside a single string value.
        Using k = FreshKey(Registry.CurrentUser, RunKey)
            k.SetValue("Bin", New Byte() {1, 2})
            k.SetValue("Multi", {"a", "b"})
            k.SetValue("App", "app.exe")
        End Using
        Dim w As FormMainWindow
        ' An empty Modal makes any message box shown while the window opens fail the test, because
        ' a box that no stage expects is closed and reported.
        Using New Modal()
            w = Open(2)
        End Using
        Assert.Equal("App", w.ListView_KO_RUN.Items.Cast(Of ListViewItem).Single.Text)
        Using New Modal(Item("New", "new.exe"))
            w.ButtonAdd_KO_RUN.PerformClick()
        End Using
        ' Apply writes the added value and leaves the unlisted binary and multi-string values in
        ' place with their data unchanged.
        Apply(w)
        Using k = Registry.CurrentUser.OpenSubKey(RunKey)
            Assert.Equal({"App", "Bin", "Multi", "New"}, k.GetValueNames.OrderBy(Function(n) n))
            Assert.Equal({CObj(New Byte() {1, 2}), CObj({"a", "b"})}, {k.GetValue("Bin"), k.GetValue("Multi")})
        End Using
    End Sub

    <Fact>
    Public Sub DuplicateNameOrNoSelectionWarnsAndChangesNothing()
        Using k = FreshKey(Registry.LocalMachine, RunKey)
            k.SetValue("A", "a.exe")
            k.SetValue("B", "b.exe")
        End Using
        Dim w = Open(0)
        Dim lv = w.ListView_AL_RUN
        ' After the duplicate warning the add/edit dialog comes up again (every stage must run),
        ' and this stage cancels it.
        Dim cancel = Dialog(Of AddEditDialog)(Sub(d) d.ButtonCancel.PerformClick())
        Using New Modal(Item("A", "x.exe"), Answer(DialogResult.OK), cancel)
            w.ButtonAdd_AL_RUN.PerformClick()
        End Using
        Assert.Equal("Item name is a duplicate of the other items.", Modal.Messages.Single)
        Pick(lv, "B")
        ' Renaming B to A is a duplicate, unlike keeping an item's own name in the previous test.
        Using New Modal(Item("A", "y.exe"), Answer(DialogResult.OK), cancel)
            w.ButtonEdit_AL_RUN.PerformClick()
        End Using
        Assert.Equal("Item name is a duplicate of the other items.", Modal.Messages.Single)
        ' With nothing selected, Edit and Delete each show only a message and open no dialog.
        lv.SelectedItems.Clear()
        Using New Modal(Answer(DialogResult.OK))
            w.ButtonEdit_AL_RUN.PerformClick()
        End Using
        Assert.Equal("Please select the item you want to edit.", Modal.Messages.Single)
        Using New Modal(Answer(DialogResult.OK))
            w.ButtonDel_AL_RUN.PerformClick()
        End Using
        Assert.Equal("Please select the item you want to delete.", Modal.Messages.Single)
        ' Every change above was refused, so Apply reports nothing to update and the key still
        ' holds A and B.
        Apply(w)
        Assert.Equal("There is no updated item.", Modal.Messages.Single)
        Assert.Equal({"A=a.exe", "B=b.exe"}, Values(Registry.LocalMachine, RunKey))
    End Sub

    <Fact>
    Public Sub ContextMenuGreysEditAndDeleteWithoutSelectionAndActsOnItsList()
        Using k = FreshKey(Registry.CurrentUser, OnceKey)
            k.SetValue("A", "a.exe")
        End Using
        Dim w = Open(3)
        Dim lv = w.ListView_KO_ONCE
        ' Clicks empty space near the bottom of the list, below its one row, so the click selects
        ' nothing.
        RightClick(lv, New Drawing.Point(20, lv.Height - 20))
        ' Without a selection only the first menu item is enabled and the other two are greyed.
        Assert.Equal({True, False, False}, w.ContextMenuStrip1.Items.Cast(Of ToolStripItem).Select(Function(i) i.Enabled).ToArray)
        w.ContextMenuStrip1.Close()
        Pick(lv, "A")
        ' Takes the label bounds of the one row and clicks just inside its left edge at
        ' mid-height, so the click lands on the item.
        Dim label = lv.Items(0).GetBounds(ItemBoundsPortion.Label)
        RightClick(lv, New Drawing.Point(label.X + 2, label.Y + label.Height \ 2))
        Assert.Equal({True, True, True}, w.ContextMenuStrip1.Items.Cast(Of ToolStripItem).Select(Function(i) i.Enabled).ToArray)
        ' The menu's Delete and Add act on the list that was right-clicked, as the final key
        ' contents of KO_ONCE show.
        Using New Modal(Answer(DialogResult.OK))
            w.ToolStripMenuItemDel.PerformClick()
        End Using
        Using New Modal(Item("C", "c.exe"))
            w.ToolStripMenuItemAdd.PerformClick()
        End Using
        Apply(w)
        Assert.Equal({"C=c.exe"}, Values(Registry.CurrentUser, OnceKey))
    End Sub

    <Fact>
    Public Sub ShellVerbsAreWrittenReadBackCheckedAndRemoved()
        Dim w = Open(4)
        ' Each checkbox stands for one entry in the verbs array below, in the same order.
        Dim boxes = {w.CheckBoxFolderCmd, w.CheckBoxFolderCmdAdmin, w.CheckBoxFileTimeStamp, w.CheckBoxFolderTimeStamp}
        For Each b In boxes
            b.Checked = True
        Next
        Apply(w)
        ' The commands quote this process's executable path, and the registry strings must match
        ' exactly.
        Dim exe = """" & Application.ExecutablePath & """"
        ' Each tuple holds a subkey under ClassesRoot, its default value (the menu caption) and
        ' the default value of its command subkey. "*" is the key for every file type.
        Dim verbs = {Tuple.Create("Folder\Shell\MeldetraCmdPromptP", "Command Prompt", "CMD.EXE /K PUSHD ""%1"""),
                     Tuple.Create("Folder\Shell\MeldetraCmdPrompt3P", "Command Prompt (as Administrator)", exe & " /u CMD.EXE /K PUSHD ""%1"""),
                     Tuple.Create("*\Shell\MeldetraTimeStamp", "Change Timestamp", exe & " /T ""%1"""),
                     Tuple.Create("Folder\Shell\MeldetraTimeStamp", "Change Timestamp", exe & " /T ""%1""")}
        For Each v In verbs
            Using k = Registry.ClassesRoot.OpenSubKey(v.Item1), c = k.OpenSubKey("command")
                Assert.Equal({v.Item2, v.Item3}, {k.GetValue(""), c.GetValue("")})
            End Using
        Next
        ' A second window reads the verbs back from the registry, so its checkboxes and the admin
        ' caption reflect what Apply wrote.
        Dim again = Open(4)
        Assert.All({again.CheckBoxFolderCmd, again.CheckBoxFolderCmdAdmin, again.CheckBoxFileTimeStamp, again.CheckBoxFolderTimeStamp},
                   Sub(b) Assert.True(b.Checked))
        Assert.Equal("Command Prompt (as Administrator)", again.TextBoxFolderCmdAdmin.Text)
        ' The boxes are unchecked on the first window, w, and applied there, after which every
        ' verb key must be gone.
        For Each b In boxes
            b.Checked = False
        Next
        Apply(w)
        Assert.All(verbs, Sub(v) Assert.Null(Registry.ClassesRoot.OpenSubKey(v.Item1)))
    End Sub

    <Fact>
    Public Sub ChmZoneIsWrittenAndReadBack()
        Dim w = Open(4)
        ' The fourth radio button stores MaxAllowedZone 3, as the assertion below checks.
        w.RadioButton4.Checked = True
        Apply(w)
        Using k = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\HTMLHelp\1.x\ItssRestrictions")
            Assert.Equal(3, k.GetValue("MaxAllowedZone"))
        End Using
        ' A newly opened window selects the same button from the stored value.
        Assert.True(Open(4).RadioButton4.Checked)
    End Sub

    <Fact>
    Public Sub DesktopShortcutsStartThisProgramWithTheirSwitch()
        Dim desktop = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
        Dim w = Open(4)
        For Each s In {Tuple.Create(w.ButtonShutdownLink, "Shutdown", "/s"), Tuple.Create(w.ButtonRebootLink, "Reboot", "/r"),
                       Tuple.Create(w.ButtonLogoffLink, "Log off", "/l"), Tuple.Create(w.ButtonForceRebootLink, "Reboot Force", "/f")}
            ' Each button raises two message boxes, and only the second, the completion message,
            ' is checked.
            Using New Modal(Answer(DialogResult.OK), Answer(DialogResult.OK))
                s.Item1.PerformClick()
            End Using
            Assert.Equal("Create Shortcut has been completed.", Modal.Messages(1))
            Dim lnk = File.ReadAllLines(Path.Combine(desktop, s.Item2 & ".lnk"))
            Assert.Contains("TargetPath=" & Application.ExecutablePath, lnk)
            Assert.Contains("Arguments=" & s.Item3, lnk)
        Next
    End Sub

    <Fact>
    Public Sub AboutTabShowsTheFileVersionAndCopyright()
        Dim w = Open(5)
        Assert.Equal("version 0.91", w.LabelVersionString.Text)
        Assert.Equal("Copyright(C) 2016 Example Software", w.LabelCopyrightString.Text)
    End Sub

    <Fact>
    Public Sub ExitAsksAndCancelKeepsTheWindowOpen()
        ' Exit asks for confirmation, and Cancel must leave the window visible.
        Dim w = Open()
        Using New Modal(Answer(DialogResult.Cancel))
            w.ButtonExit.PerformClick()
        End Using
        Assert.Equal("Are you sure you want to quit?", Modal.Messages.Single)
        Assert.True(w.Visible)
        ' Closing the window directly also asks, and OK lets it close and be disposed.
        Using New Modal(Answer(DialogResult.OK))
            w.Close()
        End Using
        Assert.True(w.IsDisposed)
    End Sub

    <Theory>
    <InlineData("EN", "ZensaVan|[All] Run at every startup|Are you sure you want to quit?")>
    <InlineData("JA", "いじくるLite|[全]起動時に毎回実行|終了してもよろしいですか?")>
    Public Sub MeldetraLangPicksTheLanguageOfCaptionsAndMessages(lang As String, expected As String)
        ' Japanese mode is switched on first, so the EN case shows that MELDETRA_LANG turns it
        ' off.
        Localizer.modeJP = True
        ' Cleared again below so later tests do not inherit it.
        Environment.SetEnvironmentVariable("MELDETRA_LANG", lang)
        Dim seen As String = Nothing
        ' Collects the caption and the first tab's text, then closes the window. The Answer stage
        ' takes the quit confirmation, so one joined string checks all three texts.
        Using New Modal(Dialog(Of FormMainWindow)(Sub(w)
                                                      seen = w.Text & "|" & w.TabPage_AL_RUN.Text
                                                      w.Close()
                                                  End Sub), Answer(DialogResult.OK))
            ' Modal's Dispose requires both stages to have run, so the main window has been opened
            ' and closed by the time Show returns.
            Using s As New FormStartUp
                s.Show()
            End Using
        End Using
        Environment.SetEnvironmentVariable("MELDETRA_LANG", Nothing)
        Assert.Equal(expected, seen & "|" & Modal.Messages.Single)
    End Sub

    ''' <summary>
    ''' Each close raises the quit confirmation, which is answered OK so the window really closes.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each w In opened.Where(Function(f) Not f.IsDisposed)
            Using New Modal(Answer(DialogResult.OK))
                w.Close()
            End Using
        Next
    End Sub
End Class
