' Builds a settings window that lists the command lines stored under the Run and RunOnce registry
' keys of both the local machine and the current user, lets rows be added, edited and deleted, and
' writes them back on OK. Load fills four list views through BootRunLoad and attaches one
' TabStatus per tab; the Add, Edit and Delete paths set its changed flag, and ButtonOK_Click
' passes each tab to BootRunSave, which rewrites only flagged keys. A fifth tab reads and writes
' shell context-menu verbs under HKEY_CLASSES_ROOT and the HTML Help MaxAllowedZone value through
' OtherTabLoad and OtherTabSave, flagged by one shared change handler. The window also requests
' logoff, shutdown and reboot, creates desktop shortcuts that start this executable with a
' matching switch, and opens the startup folders, msconfig or Task Manager.
Imports System.Reflection
Imports Microsoft.Win32

Public Class FormMainWindow
    ''' <summary>
    ''' Both texts are appended to the version label in GetVersionInfo; Localizer.Localize is given
    ''' this Japanese-side text first and strBetaVerEn second.
    ''' </summary>
    Const strBetaVer As String = "" ''' α or β version string prefer jp
    Const strBetaVerEn As String = "" ''' α or β or RC version string en-us

    ''' <summary>
    ''' Set True only at the end of FormMainWindow_Load. The shutdown, reboot and logoff handlers
    ''' reset it before Close so FormClosing does not show the quit prompt.
    ''' </summary>
    Dim bCloseCheck As Boolean = False

    ''' <summary>
    ''' Flag values passed to FormStartUp.ExitWindowsEx; they are bits and combine with Or, as in
    ''' ButtonForceReboot_Click where EWX_REBOOT Or EWX_FORCE gives 2 Or 4 = 6. EWX_LOGOFF is 0, so
    ''' it adds nothing to a combination and is used alone to log off.
    ''' </summary>
    Public Enum ExitWindows As Integer
        EWX_LOGOFF = 0
        EWX_SHUTDOWN = 1
        EWX_REBOOT = 2
        EWX_POWEROFF = 8
        EWX_RESTARTAPPS = 64
        EWX_FORCE = 4
        EWX_FORCEIFHUNG = 16
    End Enum

    ''' <summary>
    ''' The version check packs major and minor into one number: 6.1 gives 6*100+1 = 601 and takes
    ''' the older branch, while 6.2 gives 602 and 10.0 gives 1000. ButtonOpenTaskMgr_AL_RUN_Click
    ''' uses the same threshold, so the caption set here matches the program the button launches.
    ''' </summary>
    Private Sub FormMainWindow_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ''' Windows 7以前のOSはmsconfig.exeを起動
        If (Environment.OSVersion.Version.Major * 100 + Environment.OSVersion.Version.Minor <= 601) Then
            ButtonOpenTaskMgr_KO_RUN.Text = Localizer.Localize("一時無効化のために「システム構成」を開く(&M)", "Open &Msconfig")
            ' Both tabs' buttons share one click handler, so they get the same caption.
            ButtonOpenTaskMgr_AL_RUN.Text = ButtonOpenTaskMgr_KO_RUN.Text
        End If

        ' Each call binds one tab and list to a hive and subkey path; the AL tabs read the local
        ' machine hive and the KO tabs the current user hive, with the same Run and RunOnce paths.
        BootRunLoad(TabPage_AL_RUN, ListView_AL_RUN, Registry.LocalMachine, "SOFTWARE\Microsoft\Windows\CurrentVersion\Run")
        BootRunLoad(TabPage_AL_ONCE, ListView_AL_ONCE, Registry.LocalMachine, "SOFTWARE\Microsoft\Windows\CurrentVersion\RunOnce")
        BootRunLoad(TabPage_KO_RUN, ListView_KO_RUN, Registry.CurrentUser, "SOFTWARE\Microsoft\Windows\CurrentVersion\Run")
        BootRunLoad(TabPage_KO_ONCE, ListView_KO_ONCE, Registry.CurrentUser, "SOFTWARE\Microsoft\Windows\CurrentVersion\RunOnce")
        ' OtherTabLoad assigns its TabStatus only at its end, which keeps the check and text
        ' changes it makes while loading from marking that tab changed.
        OtherTabLoad(TabPageOther)

        GetVersionInfo()

        ''' 保存チェックOK
        bCloseCheck = True
    End Sub

    ''' <summary>
    ''' Fills lv with one row per listed value, the value name in the first column and its
    ''' unexpanded command line in the second, and keeps the registry kind in each row's Tag. The
    ''' TabStatus is attached before the key is opened, so even when opening or reading fails and
    ''' the error box is shown, the tab still holds the hive and path BootRunSave needs to create
    ''' the key on a later save.
    ''' </summary>
    Private Sub BootRunLoad(tb As TabPage, lv As ListView, hive As RegistryKey, regsubkeyname As String)
        Dim lvi As ListViewItem
        Dim key As RegistryKey = Nothing
        Dim valuenames As String()
        Dim cmdline As String
        Try
            Dim st As New TabStatus
            st.tab = tb : st.TabListView = lv
            st.hive = hive : st.regsubkeyname = regsubkeyname
            st.changed = False
            ' The same object sits in both Tags: the buttons reach it through the tab, the context
            ' menu through the list, and a flag set on one path is seen on the other.
            tb.Tag = st : lv.Tag = st

            ' Opened read-only; writing happens only in BootRunSave, which reopens the key with
            ' CreateSubKey.
            key = hive.OpenSubKey(regsubkeyname)
            valuenames = key.GetValueNames
            For Each valuename As String In valuenames
                ' A binary or multi-string value is no command line: it is not listed, and
                ' BootRunSave leaves it in the key.
                If TypeOf key.GetValue(valuename) Is Array Then Continue For
                ' An expandable string is listed as written, with its variables, and its kind is
                ' kept in the Tag for BootRunSave.
                cmdline = CStr(key.GetValue(valuename, Nothing, RegistryValueOptions.DoNotExpandEnvironmentNames))
                lvi = lv.Items.Add(valuename)
                lvi.SubItems.Add(cmdline)
                ' Edit keeps this kind, so an expandable string stays one; BootRunSave writes
                ' ExpandString back as such and every other Tag, including none, as a plain
                ' String.
                lvi.Tag = key.GetValueKind(valuename)
            Next
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Critical, Me.Text)
        Finally
            ' Runs on both the normal and the error path; key is still Nothing when the open
            ' itself failed.
            If key IsNot Nothing Then key.Close()
        End Try
    End Sub

    ''' <summary>
    ''' A context-menu verb shows as checked only when its command default value equals, character
    ''' for character, the command OtherTabSave writes, so a verb with the same key name but another
    ''' command shows unchecked. Each verb sits in its own Try with an empty Catch: an absent key
    ''' makes OpenSubKey return Nothing, the next call throws, and only that verb is skipped with
    ''' its box left unchecked.
    ''' </summary>
    Private Sub OtherTabLoad(tb As TabPage)
        Try
            Dim key As RegistryKey
            Try
                key = Registry.ClassesRoot.OpenSubKey("Folder\Shell\MeldetraCmdPromptP\command")
                ' The expected text puts %1 in quotes so a folder path with spaces reaches PUSHD
                ' whole; the shell substitutes the clicked item's path for %1.
                If (key.GetValue("") = "CMD.EXE /K PUSHD ""%1""") Then
                    Me.CheckBoxFolderCmd.Checked = True
                End If
                key.Close()
                ' Checking the box above may already have filled an empty caption with its default
                ' through CheckBoxFolderCmd_CheckedChanged; the stored caption read next replaces
                ' it.
                If (Me.CheckBoxFolderCmd.Checked = True) Then
                    key = Registry.ClassesRoot.OpenSubKey("Folder\Shell\MeldetraCmdPromptP")
                    Me.TextBoxFolderCmd.Text = CStr(key.GetValue(""))
                    key.Close()
                End If
            Catch
            End Try

            Try
                key = Registry.ClassesRoot.OpenSubKey("Folder\Shell\MeldetraCmdPrompt3P\command")
                ' The expected command embeds the running executable's full path, so once the
                ' program runs from another location the stored command no longer matches and the
                ' box shows unchecked.
                If (key.GetValue("") = ("""" & Application.ExecutablePath & """ /u CMD.EXE /K PUSHD ""%1""")) Then
                    Me.CheckBoxFolderCmdAdmin.Checked = True
                End If
                key.Close()
                If (Me.CheckBoxFolderCmdAdmin.Checked = True) Then
                    key = Registry.ClassesRoot.OpenSubKey("Folder\Shell\MeldetraCmdPrompt3P")
                    Me.TextBoxFolderCmdAdmin.Text = CStr(key.GetValue(""))
                    key.Close()
                End If
            Catch
            End Try

            Try
                key = Registry.ClassesRoot.OpenSubKey("*\Shell\MeldetraTimeStamp\command")
                ' The file verb lives under the * key, which applies to every file type, and the
                ' folder verb of the same name under Folder; both run this executable with /T and
                ' the item path.
                If (key.GetValue("") = ("""" & Application.ExecutablePath & """ /T ""%1""")) Then
                    Me.CheckBoxFileTimeStamp.Checked = True
                End If
                key.Close()
                If (Me.CheckBoxFileTimeStamp.Checked = True) Then
                    key = Registry.ClassesRoot.OpenSubKey("*\Shell\MeldetraTimeStamp")
                    Me.TextBoxFileTimeStamp.Text = CStr(key.GetValue(""))
                    key.Close()
                End If
            Catch
            End Try

            Try
                key = Registry.ClassesRoot.OpenSubKey("Folder\Shell\MeldetraTimeStamp\command")
                If (key.GetValue("") = ("""" & Application.ExecutablePath & """ /T ""%1""")) Then
                    Me.CheckBoxFolderTimeStamp.Checked = True
                End If
                key.Close()
                If (Me.CheckBoxFolderTimeStamp.Checked = True) Then
                    key = Registry.ClassesRoot.OpenSubKey("Folder\Shell\MeldetraTimeStamp")
                    Me.TextBoxFolderTimeStamp.Text = CStr(key.GetValue(""))
                    key.Close()
                End If
            Catch
            End Try

            Try
                ' Any MaxAllowedZone value other than 1 to 4, including 0 or a missing value,
                ' selects RadioButton1; a stored 3, for example, selects RadioButton4. If the key
                ' itself is absent the exception is dropped and the radio buttons keep the state
                ' they had.
                key = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\HTMLHelp\1.x\ItssRestrictions")
                Select Case (key.GetValue("MaxAllowedZone"))
                    Case 4 : Me.RadioButton5.Checked = True
                    Case 3 : Me.RadioButton4.Checked = True
                    Case 2 : Me.RadioButton3.Checked = True
                    Case 1 : Me.RadioButton2.Checked = True
                    Case Else : Me.RadioButton1.Checked = True
                End Select
                key.Close()
            Catch ex As Exception

            End Try
            ' Only changed is used for this tab, so the registry fields stay Nothing. Assigning
            ' the Tag here, after every control above was set, is what lets
            ' CheckBoxFolderCmd_CheckedChanged ignore those loading changes, since it flags the
            ' tab only once the Tag exists.
            Dim st As New TabStatus
            st.tab = Nothing : st.TabListView = Nothing
            st.hive = Nothing : st.regsubkeyname = Nothing
            st.changed = False
            tb.Tag = st
        Catch ex2 As Exception
            MsgBox(ex2.ToString, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the file version resource of the running assembly's file. The label joins the major
    ''' part less 8, then the minor and build parts with no dot between them: a file version 10.2.3
    ''' becomes "version 2.23" followed by the beta text.
    ''' </summary>
    Private Sub GetVersionInfo()
        Dim VI As FileVersionInfo
        VI = FileVersionInfo.GetVersionInfo(Assembly.GetExecutingAssembly.Location)

        Me.LabelVersionString.Text = "version " & (VI.FileMajorPart - 8) & "." & VI.FileMinorPart & VI.FileBuildPart & Localizer.Localize(strBetaVer, strBetaVerEn)
        Me.LabelCopyrightString.Text = VI.LegalCopyright
        Me.AboutBox1.Text = Localizer.Localize("　このプログラムはWindowsの環境設定を変更することを主な目的としています。元に戻せるかどうか不安な方は、重要なデータやレジストリのバックアップを取ってからご使用下さい。バックアップは専用のツールやWindows付属のツールをお使い下さい。" & vbNewLine &
                                   "　このプログラムはフリーソフトです。営利・非営利目的に関わらず無償で使用できますが、このプログラムを使用した際に何か障害が発生しても、当方では一切責任を負いませんのであらかじめご了承下さい。" & vbNewLine &
                                   "　このプログラムの紹介・再配布は(媒体を問わず)自由に行うことができます。再配布(転載・収録を含む)の際に事前に許可を得る必要はありません。また、紹介する際にアイコンや実行時画面を用いてもかまいません。本ソフトウェアの著作権上の規定は、日本国の法律に準拠することとします。その他の詳細な情報につきましては、付属のドキュメントを参照して下さい。" & vbNewLine & vbNewLine &
                                   "※Windowsは米国Microsoft Corporationの米国およびその他の国における登録商標です。" & vbNewLine &
                                   "※その他、表示される会社名・製品名などは、一般に各社の登録商標もしくは商標です。" _
                                 , "This program will change the Windows environment settings. To revert whether Uneasy original, please use the back up of important data and registry." &
                                   " Backup, please use the dedicated tools and with the Windows tool. This program is free software. You can use free of charge regardless of the profit and non-profit purposes," &
                                   " but even if something fails when you use this program, please understand that it does not take any responsibility on our side." &
                                   " This introduction and re-distribution of the program can be done freely (regardless of the medium). You do not need to get prior permission at the time of re-distribution (including reprinting and recording)." &
                                   " In addition, you can use an icon or run-time screen at the time of introduction. Provisions on the copyright of this software, we want to be governed by the laws of Japan." &
                                   " With regard to other detailed information, see the accompanying documentation." &
                                   " Windows is a registered trademark in the United States and other countries of United States Microsoft Corporation." &
                                   " Others, such as a company name, product name displayed is the general of their respective owners of the registered trademarks or trademarks.")
    End Sub

    ''' <summary>
    ''' Starts whatever the link's own text holds through the shell, so that text must be something
    ''' the shell can open, such as a URL.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        LinkLabel1.LinkVisited = True
        Process.Start(Me.LinkLabel1.Text)
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        ' Goes through FormClosing, so the quit prompt still applies.
        Me.Close()
    End Sub

    Private Sub FormMainWindow_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If (bCloseCheck = True) Then
            ' Any answer but OK cancels the close, including dismissing the prompt.
            If (MsgBox(Localizer.Localize("終了してもよろしいですか?", "Are you sure you want to quit?"), MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, Me.Text) <> MsgBoxResult.Ok) Then
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Match on item names, ignoring case as registry value names do; returns a boxed Boolean.
    ''' </summary>
    Private Function lvHasKey(lv As ListView, key As String)
        ' Linear scan of every row; the first name that compares equal decides.
        For Each lvi As ListViewItem In lv.Items
            If (String.Compare(lvi.Text, key, True) = 0) Then
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' The same dialog instance is shown again after a duplicate, so the typed name and command
    ''' survive the retry; Cancel ends the loop with no row added. Example: with a row "Tool",
    ''' entering "tool" is a duplicate and brings back the warning and the dialog. A new row has no
    ''' Tag and is saved as a plain String value.
    ''' </summary>
    Private Sub ButtonAdd_CMN_Click(tb As TabPage, lv As ListView)
        Dim adb As New AddEditDialog
        adb.Text = Localizer.Localize("項目の追加", "Add")
        Do While (System.Windows.Forms.DialogResult.OK = adb.ShowDialog)
            If (Not lvHasKey(lv, adb.TextBoxName.Text)) Then
                Dim lvi As ListViewItem
                lvi = lv.Items.Add(adb.TextBoxName.Text)
                lvi.SubItems.Add(adb.TextBoxCmdLine.Text)
                ' Only the flag is set; nothing reaches the registry until OK runs BootRunSave.
                DirectCast(tb.Tag, TabStatus).changed = True
                Exit Do
            Else
                MsgBox(Localizer.Localize("「任意の名前」が他の項目と重複しています。", "Item name is a duplicate of the other items."), MsgBoxStyle.Exclamation, adb.Text)
            End If
        Loop
    End Sub
    ''' <summary>
    ''' Works only on the first selected row, even when several are selected, and leaves that row's
    ''' Tag untouched.
    ''' </summary>
    Private Sub ButtonEdit_CMN_Click(tb As TabPage, lv As ListView)
        Dim adb As New AddEditDialog
        If (lv.SelectedItems.Count < 1) Then
            MsgBox(Localizer.Localize("編集したい項目を選択してください。", "Please select the item you want to edit."), MsgBoxStyle.Exclamation, Localizer.Localize("項目の編集", "Edit"))
            Exit Sub
        End If
        adb.Text = Localizer.Localize("項目の編集", "Edit")
        adb.TextBoxName.Text = lv.SelectedItems(0).Text
        adb.TextBoxCmdLine.Text = lv.SelectedItems(0).SubItems(1).Text
        ' Example: renaming "Tool" to "TOOL" takes the first branch; renaming it to "Other" while
        ' a row "other" exists fails lvHasKey, shows the warning and reopens the dialog with the
        ' typed text.
        Do While (System.Windows.Forms.DialogResult.OK = adb.ShowDialog)
            ' A name unchanged but for its case only updates the item. This check must come
            ' first, because lvHasKey would find the item itself and report a duplicate.
            If (String.Compare(adb.TextBoxName.Text, lv.SelectedItems(0).Text, True) = 0) Then
                lv.SelectedItems(0).Text = adb.TextBoxName.Text
                lv.SelectedItems(0).SubItems(1).Text = adb.TextBoxCmdLine.Text
                DirectCast(tb.Tag, TabStatus).changed = True
                Exit Do
            ElseIf (lvHasKey(lv, adb.TextBoxName.Text) = False) Then
                lv.SelectedItems(0).Text = adb.TextBoxName.Text
                lv.SelectedItems(0).SubItems(1).Text = adb.TextBoxCmdLine.Text
                DirectCast(tb.Tag, TabStatus).changed = True
                Exit Do
            Else
                MsgBox(Localizer.Localize("「任意の名前」が他の項目と重複しています。", "Item name is a duplicate of the other items."), MsgBoxStyle.Exclamation, adb.Text)
            End If
        Loop
    End Sub
    ''' <summary>
    ''' Removes only the first selected row; its registry value disappears on the next save because
    ''' BootRunSave deletes every non-array value before writing the rows back.
    ''' </summary>
    Private Sub ButtonDel_CMN_Click(tb As TabPage, lv As ListView)
        If (lv.SelectedItems.Count < 1) Then
            MsgBox(Localizer.Localize("削除したい項目を選択してください。", "Please select the item you want to delete."), MsgBoxStyle.Exclamation, Localizer.Localize("項目の削除", "Delete"))
            Exit Sub
        End If
        If (MsgBox(Localizer.Localize("選択している項目を削除してもよろしいですか。", "Are you sure you want to delete a selected item?"), MsgBoxStyle.Question Or MsgBoxStyle.OkCancel, Localizer.Localize("項目の削除", "Delete")) = MsgBoxResult.Ok) Then
            lv.SelectedItems(0).Remove()
            DirectCast(tb.Tag, TabStatus).changed = True
        End If
    End Sub

    ' Edit keys with button click.
    Private Sub ButtonAdd_AL_RUN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdd_AL_RUN.Click
        ' Each of the twelve handlers below passes its own tab and list pair, which selects the
        ' TabStatus and so the registry key the change belongs to.
        ButtonAdd_CMN_Click(TabPage_AL_RUN, ListView_AL_RUN)
    End Sub
    Private Sub ButtonEdit_AL_RUN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEdit_AL_RUN.Click
        ButtonEdit_CMN_Click(TabPage_AL_RUN, ListView_AL_RUN)
    End Sub
    Private Sub ButtonDel_AL_RUN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDel_AL_RUN.Click
        ButtonDel_CMN_Click(TabPage_AL_RUN, ListView_AL_RUN)
    End Sub

    Private Sub ButtonAdd_AL_ONCE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdd_AL_ONCE.Click
        ButtonAdd_CMN_Click(TabPage_AL_ONCE, ListView_AL_ONCE)
    End Sub
    Private Sub ButtonEdit_AL_ONCE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEdit_AL_ONCE.Click
        ButtonEdit_CMN_Click(TabPage_AL_ONCE, ListView_AL_ONCE)
    End Sub
    Private Sub ButtonDel_AL_ONCE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDel_AL_ONCE.Click
        ButtonDel_CMN_Click(TabPage_AL_ONCE, ListView_AL_ONCE)
    End Sub

    Private Sub ButtonAdd_KO_RUN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdd_KO_RUN.Click
        ButtonAdd_CMN_Click(TabPage_KO_RUN, ListView_KO_RUN)
    End Sub
    Private Sub ButtonEdit_KO_RUN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEdit_KO_RUN.Click
        ButtonEdit_CMN_Click(TabPage_KO_RUN, ListView_KO_RUN)
    End Sub
    Private Sub ButtonDel_KO_RUN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDel_KO_RUN.Click
        ButtonDel_CMN_Click(TabPage_KO_RUN, ListView_KO_RUN)
    End Sub

    Private Sub ButtonAdd_KO_ONCE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdd_KO_ONCE.Click
        ButtonAdd_CMN_Click(TabPage_KO_ONCE, ListView_KO_ONCE)
    End Sub
    Private Sub ButtonEdit_KO_ONCE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEdit_KO_ONCE.Click
        ButtonEdit_CMN_Click(TabPage_KO_ONCE, ListView_KO_ONCE)
    End Sub
    Private Sub ButtonDel_KO_ONCE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDel_KO_ONCE.Click
        ButtonDel_CMN_Click(TabPage_KO_ONCE, ListView_KO_ONCE)
    End Sub

    Private Sub ListView_AL_RUN_MouseDoubleClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ListView_AL_RUN.MouseDoubleClick
        ' The Count guard keeps a double click that leaves nothing selected from reaching the edit
        ' path and its select-an-item warning.
        If (ListView_AL_RUN.SelectedItems.Count > 0) Then
            ButtonEdit_AL_RUN_Click(sender, e)
        End If
    End Sub

    Private Sub ListView_AL_ONCE_MouseDoubleClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ListView_AL_ONCE.MouseDoubleClick
        If (ListView_AL_ONCE.SelectedItems.Count > 0) Then
            ButtonEdit_AL_ONCE_Click(sender, e)
        End If
    End Sub

    Private Sub ListView_KO_RUN_MouseDoubleClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ListView_KO_RUN.MouseDoubleClick
        If (ListView_KO_RUN.SelectedItems.Count > 0) Then
            ButtonEdit_KO_RUN_Click(sender, e)
        End If
    End Sub

    Private Sub ListView_KO_ONCE_MouseDoubleClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ListView_KO_ONCE.MouseDoubleClick
        If (ListView_KO_ONCE.SelectedItems.Count > 0) Then
            ButtonEdit_KO_ONCE_Click(sender, e)
        End If
    End Sub

    ' ListView ContextMenu
    Private Sub ContextMenuStrip1_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        ' One menu serves all four lists; SourceControl is the list it was opened on, and the cast
        ' requires that the menu is attached only to ListViews.
        Dim lv As ListView = DirectCast(Me.ContextMenuStrip1.SourceControl, ListView)
        If (lv.SelectedItems.Count = 0) Then
            ' The entries at index 1 and 2 are enabled only while a row is selected; other entries
            ' are left as they are.
            Me.ContextMenuStrip1.Items.Item(1).Enabled = False
            Me.ContextMenuStrip1.Items.Item(2).Enabled = False
        Else
            Me.ContextMenuStrip1.Items.Item(1).Enabled = True
            Me.ContextMenuStrip1.Items.Item(2).Enabled = True
        End If
    End Sub

    Private Sub ToolStripMenuItemAdd_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemAdd.Click
        Dim lv As ListView = DirectCast(Me.ContextMenuStrip1.SourceControl, ListView)
        ' The list's Tag, set by BootRunLoad, leads back to the tab, whose Tag holds the same
        ' TabStatus the common handlers flag.
        ButtonAdd_CMN_Click(DirectCast(lv.Tag, TabStatus).tab, lv)
    End Sub
    Private Sub ToolStripMenuItemEdit_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemEdit.Click
        Dim lv As ListView = DirectCast(Me.ContextMenuStrip1.SourceControl, ListView)
        ButtonEdit_CMN_Click(DirectCast(lv.Tag, TabStatus).tab, lv)
    End Sub
    Private Sub ToolStripMenuItemDel_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemDel.Click
        Dim lv As ListView = DirectCast(Me.ContextMenuStrip1.SourceControl, ListView)
        ButtonDel_CMN_Click(DirectCast(lv.Tag, TabStatus).tab, lv)
    End Sub

    Private Sub ButtonHelp_Click(sender As Object, e As System.EventArgs) Handles ButtonHelp.Click
        Try
            ' The help file lies in the program folder, whatever the working directory.
            Process.Start(IO.Path.Combine(Application.StartupPath, "ZensaVan.chm"))
        Catch ex As Exception
            MsgBox(Localizer.Localize("ZensaVan.chmを開けません。", "Cannot open - ZensaVan.chm"), MsgBoxStyle.Critical, Localizer.Localize("ヘルプを開く", "Help"))
        End Try
    End Sub

    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        ' Each save is a separate If, so all five run even after one has written; a single OrElse
        ' chain would stop at the first True and leave later tabs unsaved. The closing message
        ' only tells whether any of them wrote.
        Dim changed As Boolean = False
        If (BootRunSave(TabPage_AL_RUN)) Then
            changed = True
        End If
        If (BootRunSave(TabPage_AL_ONCE)) Then
            changed = True
        End If
        If (BootRunSave(TabPage_KO_RUN)) Then
            changed = True
        End If
        If (BootRunSave(TabPage_KO_ONCE)) Then
            changed = True
        End If
        If (OtherTabSave(TabPageOther)) Then
            changed = True
        End If
        If (changed = True) Then
            MsgBox(Localizer.Localize("設定の書き込みが完了しました。", "Setting to the registry has been completed."), MsgBoxStyle.Information, Me.Text)
        Else
            MsgBox(Localizer.Localize("更新された設定はありません。", "There is no updated item."), MsgBoxStyle.Information, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' Rewrites the whole key instead of patching it. Every existing value but the binary and
    ''' multi-string ones, which are not listed, is deleted, then one value is written per list
    ''' row, so removed or renamed rows disappear from the registry.
    ''' Returns a boxed Boolean that is True only when a write completed.
    ''' </summary>
    Private Function BootRunSave(tb As TabPage)
        Try
            Dim st As TabStatus = DirectCast(tb.Tag, TabStatus)
            ' An unedited tab is skipped and returns False, so pressing OK twice writes only once.
            If (st.changed = True) Then
                ' CreateSubKey opens the key for writing and creates it if absent, such as a
                ' RunOnce key that did not exist at load.
                Dim key As RegistryKey = st.hive.CreateSubKey(st.regsubkeyname)
                Dim valuenames As String() = key.GetValueNames
                For Each valuename As String In valuenames
                    ' Example: with rows "A" and values "A", "B" and a binary "C" in the key, A
                    ' and B are deleted, C stays, and A is written back from its row.
                    If Not TypeOf key.GetValue(valuename) Is Array Then key.DeleteValue(valuename)
                Next

                For Each lvi As ListViewItem In st.TabListView.Items
                    ' Row names are unique within a list by the Add and Edit checks, so no
                    ' SetValue overwrites another row's value.
                    key.SetValue(lvi.Text, lvi.SubItems(1).Text, If(lvi.Tag = RegistryValueKind.ExpandString, RegistryValueKind.ExpandString, RegistryValueKind.String))
                Next

                key.Close()
                ' Cleared only after every write; when an exception escapes, changed stays True
                ' and the next OK rewrites the key again.
                st.changed = False

                Return True
            End If
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Critical, Me.Text)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Applies the other tab's settings when its flag is set and returns a boxed Boolean that is
    ''' True when it reaches the end. Each verb is handled in its own Try whose errors are dropped
    ''' without a message, so one failed verb leaves the rest to run and the result stays True; only
    ''' the MaxAllowedZone write reports its error.
    ''' </summary>
    Private Function OtherTabSave(tb As TabPage)
        Try
            Dim st As TabStatus = DirectCast(tb.Tag, TabStatus)
            If (st.changed = True) Then
                Dim key As RegistryKey, keyc As RegistryKey
                Try
                    If (Me.CheckBoxFolderCmd.Checked = True) Then
                        key = Registry.ClassesRoot.CreateSubKey("Folder\Shell\MeldetraCmdPromptP")
                        ' An empty caption is replaced by the default and written back to the text
                        ' box, which raises TextChanged and flags the tab again; the reset of
                        ' changed at the end comes after all of these writes, so the flag still
                        ' ends False.
                        If (Me.TextBoxFolderCmd.Text = "") Then
                            Me.TextBoxFolderCmd.Text = Localizer.Localize("コマンドプロンプト", "Command Prompt")
                        End If
                        key.SetValue("", Me.TextBoxFolderCmd.Text)
                        ' This default value is the text OtherTabLoad compares against, so the two
                        ' must stay identical for the box to show checked next time.
                        keyc = key.CreateSubKey("command")
                        keyc.SetValue("", "CMD.EXE /K PUSHD ""%1""")
                        keyc.Close()
                        key.Close()
                    Else
                        ' Unchecking removes the whole verb subtree, and does nothing where it is
                        ' already absent.
                        key = Registry.ClassesRoot.CreateSubKey("Folder\Shell")
                        key.DeleteSubKeyTree("MeldetraCmdPromptP", False)
                        key.Close()
                    End If
                Catch ex As Exception

                End Try

                Try
                    If (Me.CheckBoxFolderCmdAdmin.Checked = True) Then
                        key = Registry.ClassesRoot.CreateSubKey("Folder\Shell\MeldetraCmdPrompt3P")
                        If (Me.TextBoxFolderCmdAdmin.Text = "") Then
                            Me.TextBoxFolderCmdAdmin.Text = Localizer.Localize("管理者：コマンドプロンプト", "Command Prompt (as Administrator)")
                        End If
                        key.SetValue("", Me.TextBoxFolderCmdAdmin.Text)
                        keyc = key.CreateSubKey("command")
                        ' Here the command goes through this executable with /u before the CMD
                        ' command line, as OtherTabLoad expects.
                        keyc.SetValue("", """" & Application.ExecutablePath & """ /u CMD.EXE /K PUSHD ""%1""")
                        keyc.Close()
                        key.Close()
                    Else
                        key = Registry.ClassesRoot.CreateSubKey("Folder\Shell")
                        key.DeleteSubKeyTree("MeldetraCmdPrompt3P", False)
                        key.Close()
                    End If
                Catch ex As Exception

                End Try

                Try
                    If (Me.CheckBoxFileTimeStamp.Checked = True) Then
                        key = Registry.ClassesRoot.CreateSubKey("*\Shell\MeldetraTimeStamp")
                        If (Me.TextBoxFileTimeStamp.Text = "") Then
                            Me.TextBoxFileTimeStamp.Text = Localizer.Localize("ファイル日時の変更", "Change Timestamp")
                        End If
                        key.SetValue("", Me.TextBoxFileTimeStamp.Text)
                        keyc = key.CreateSubKey("command")
                        keyc.SetValue("", """" & Application.ExecutablePath & """ /T ""%1""")
                        keyc.Close()
                        key.Close()
                    Else
                        ' Removes the verb from the * key only; the folder verb of the same name
                        ' under Folder is handled by the next block.
                        key = Registry.ClassesRoot.CreateSubKey("*\Shell")
                        key.DeleteSubKeyTree("MeldetraTimeStamp", False)
                        key.Close()
                    End If
                Catch ex As Exception

                End Try

                Try
                    If (Me.CheckBoxFolderTimeStamp.Checked = True) Then
                        key = Registry.ClassesRoot.CreateSubKey("Folder\Shell\MeldetraTimeStamp")
                        If (Me.TextBoxFolderTimeStamp.Text = "") Then
                            Me.TextBoxFolderTimeStamp.Text = Localizer.Localize("フォルダ日時の変更", "Change Timestamp")
                        End If
                        key.SetValue("", Me.TextBoxFolderTimeStamp.Text)
                        keyc = key.CreateSubKey("command")
                        keyc.SetValue("", """" & Application.ExecutablePath & """ /T ""%1""")
                        keyc.Close()
                        key.Close()
                    Else
                        key = Registry.ClassesRoot.CreateSubKey("Folder\Shell")
                        key.DeleteSubKeyTree("MeldetraTimeStamp", False)
                        key.Close()
                    End If
                Catch ex As Exception

                End Try

                Try
                    Dim value As Integer = 0
                    ' Later checks override earlier ones, and if none is checked the value stays
                    ' 0. SetValue stores an Integer as a DWORD.
                    If (Me.RadioButton1.Checked = True) Then value = 0
                    If (Me.RadioButton2.Checked = True) Then value = 1
                    If (Me.RadioButton3.Checked = True) Then value = 2
                    If (Me.RadioButton4.Checked = True) Then value = 3
                    If (Me.RadioButton5.Checked = True) Then value = 4
                    key = Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\HTMLHelp\1.x\ItssRestrictions")
                    key.SetValue("MaxAllowedZone", value)
                    key.Close()
                Catch ex As Exception
                    MsgBox(ex.ToString, MsgBoxStyle.Critical, Me.Text)
                End Try

                ' Set after every block, even those whose errors were dropped, so a failed verb
                ' write is not retried on the next OK unless a control changes again.
                st.changed = False

                Return True
            End If
        Catch ex2 As Exception
            MsgBox(ex2.ToString, MsgBoxStyle.Critical, Me.Text)
        End Try
        Return False
    End Function

    Private Sub CheckBoxFolderCmd_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxFolderCmd.CheckedChanged,
        CheckBoxFolderCmdAdmin.CheckedChanged,
         CheckBoxFileTimeStamp.CheckedChanged,
          CheckBoxFolderTimeStamp.CheckedChanged,
           TextBoxFolderCmd.TextChanged,
            TextBoxFolderCmdAdmin.TextChanged,
             TextBoxFileTimeStamp.TextChanged,
              TextBoxFolderTimeStamp.TextChanged,
               RadioButton1.CheckedChanged,
                RadioButton2.CheckedChanged,
                 RadioButton3.CheckedChanged,
                  RadioButton4.CheckedChanged,
                   RadioButton5.CheckedChanged
        ' Flags the tab as changed, then recomputes all four caption pairs whichever control
        ' fired. Filling an empty caption raises TextChanged and re-enters this handler once; the
        ' text is then not empty, so the recursion stops there.
        Dim bEnable As Boolean
        ' The Tag is Nothing while OtherTabLoad is still setting the controls, so loading does not
        ' count as a change.
        If (TabPageOther.Tag IsNot Nothing) Then
            Dim st As TabStatus = DirectCast(TabPageOther.Tag, TabStatus)
            ' st refers to the object in the Tag, so this sets the flag OtherTabSave reads.
            st.changed = True
        End If

        ' Unchecking disables the caption but keeps its text, which is used again if the box is
        ' rechecked before saving.
        bEnable = CheckBoxFolderCmd.Checked
        LabelFolderCmd.Enabled = bEnable
        TextBoxFolderCmd.Enabled = bEnable
        If (bEnable AndAlso TextBoxFolderCmd.Text = "") Then
            TextBoxFolderCmd.Text = Localizer.Localize("コマンドプロンプト", "Command Prompt")
        End If

        bEnable = CheckBoxFolderCmdAdmin.Checked
        LabelFolderCmdAdmin.Enabled = bEnable
        TextBoxFolderCmdAdmin.Enabled = bEnable
        If (bEnable AndAlso TextBoxFolderCmdAdmin.Text = "") Then
            TextBoxFolderCmdAdmin.Text = Localizer.Localize("管理者：コマンドプロンプト", "Command Prompt (as Administrator)")
        End If

        bEnable = CheckBoxFileTimeStamp.Checked
        LabelFileTimeStamp.Enabled = bEnable
        TextBoxFileTimeStamp.Enabled = bEnable
        If (bEnable AndAlso TextBoxFileTimeStamp.Text = "") Then
            TextBoxFileTimeStamp.Text = Localizer.Localize("ファイル日時の変更", "Change Timestamp")
        End If

        bEnable = CheckBoxFolderTimeStamp.Checked
        LabelFolderTimeStamp.Enabled = bEnable
        TextBoxFolderTimeStamp.Enabled = bEnable
        If (bEnable AndAlso TextBoxFolderTimeStamp.Text = "") Then
            TextBoxFolderTimeStamp.Text = Localizer.Localize("フォルダ日時の変更", "Change Timestamp")
        End If
    End Sub

    Sub ButtonShutdown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonShutdown.Click
        ' Calls FormStartUp.AdjustToken before FormStartUp.ExitWindowsEx with the power-off flag
        ' 8, then closes without the quit prompt; the reboot, logoff and forced reboot handlers
        ' below follow the same sequence with their own flags.
        If (MsgBox(Localizer.Localize("Windowsをシャットダウンしてもよろしいですか?", "Are you sure you want to shutdown?"), MsgBoxStyle.Question Or MsgBoxStyle.OkCancel, Me.Text) = MsgBoxResult.Ok) Then
            FormStartUp.AdjustToken()
            FormStartUp.ExitWindowsEx(ExitWindows.EWX_POWEROFF, 0)
            bCloseCheck = False
            Me.Close()
        End If
    End Sub

    Sub ButtonReboot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonReboot.Click
        If (MsgBox(Localizer.Localize("Windowsを再起動してもよろしいですか?", "Are you sure you want to reboot?"), MsgBoxStyle.Question Or MsgBoxStyle.OkCancel, Me.Text) = MsgBoxResult.Ok) Then
            FormStartUp.AdjustToken()
            FormStartUp.ExitWindowsEx(ExitWindows.EWX_REBOOT, 0)
            bCloseCheck = False
            Me.Close()
        End If
    End Sub

    Sub ButtonLogoff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLogoff.Click
        If (MsgBox(Localizer.Localize("現在のユーザーからログオフしてもよろしいですか?", "Are you sure you want to log off?"), MsgBoxStyle.Question Or MsgBoxStyle.OkCancel, Me.Text) = MsgBoxResult.Ok) Then
            FormStartUp.AdjustToken()
            FormStartUp.ExitWindowsEx(ExitWindows.EWX_LOGOFF, 0)
            bCloseCheck = False
            Me.Close()
        End If
    End Sub

    Sub ButtonForceReboot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonForceReboot.Click
        If (MsgBox(Localizer.Localize("Windowsを強制再起動してもよろしいですか?", "Are you sure you want to reboot force?"), MsgBoxStyle.Question Or MsgBoxStyle.OkCancel, Me.Text) = MsgBoxResult.Ok) Then
            FormStartUp.AdjustToken()
            ' The flags combine to 2 Or 4 = 6, a reboot with the force bit set.
            FormStartUp.ExitWindowsEx(ExitWindows.EWX_REBOOT Or ExitWindows.EWX_FORCE, 0)
            bCloseCheck = False
            Me.Close()
        End If
    End Sub

    Private Sub ButtonShutdownLink_Click(sender As Object, e As EventArgs) Handles ButtonShutdownLink.Click
        ' The shortcut handlers pass one switch, /s, /r, /l or /f, that the shortcut gives this
        ' executable on start, and a caption that becomes both the shortcut's file name and its
        ' description.
        If (MsgBox(Localizer.Localize("Windowsをシャットダウンするショートカットをデスクトップに作成してもよろしいですか?", "Are you sure you want to craete a shortcut item to shutdown?"), MsgBoxStyle.Question Or MsgBoxStyle.OkCancel, Me.Text) = MsgBoxResult.Ok) Then
            CreateShortcut("/s", Localizer.Localize("Windowsをシャットダウン", "Shutdown"))
        End If
    End Sub

    Private Sub ButtonRebootLink_Click(sender As Object, e As EventArgs) Handles ButtonRebootLink.Click
        If (MsgBox(Localizer.Localize("Windowsを再起動するショートカットをデスクトップに作成してもよろしいですか?", "Are you sure you want to create a shortcut item to reboot?"), MsgBoxStyle.Question Or MsgBoxStyle.OkCancel, Me.Text) = MsgBoxResult.Ok) Then
            CreateShortcut("/r", Localizer.Localize("Windowsを再起動", "Reboot"))
        End If
    End Sub

    Private Sub ButtonLogoffLink_Click(sender As Object, e As EventArgs) Handles ButtonLogoffLink.Click
        If (MsgBox(Localizer.Localize("現在のユーザーからログオフするショートカットをデスクトップに作成してもよろしいですか?", "Are you sure you want to create a shortcut item to log off?"), MsgBoxStyle.Question Or MsgBoxStyle.OkCancel, Me.Text) = MsgBoxResult.Ok) Then
            CreateShortcut("/l", Localizer.Localize("現在のユーザーからログオフ", "Log off"))
        End If
    End Sub

    Private Sub ButtonForceRebootLink_Click(sender As Object, e As EventArgs) Handles ButtonForceRebootLink.Click
        If (MsgBox(Localizer.Localize("Windowsを強制再起動するショートカットをデスクトップに作成してもよろしいですか?", "Are you sure you want to create a shortcut item to reboot force?"), MsgBoxStyle.Question Or MsgBoxStyle.OkCancel, Me.Text) = MsgBoxResult.Ok) Then
            CreateShortcut("/f", Localizer.Localize("Windowsを強制再起動", "Reboot Force"))
        End If
    End Sub

    ''' <summary>
    ''' Writes strLinkName plus .lnk into the current user's desktop folder, pointing at this
    ''' executable with strCmdOption as its argument and the program folder as working directory. In
    ''' English, the reboot caption gives Reboot.lnk started with /r. Any failure, from creating the
    ''' COM object to Save, ends in one error box with the exception text.
    ''' </summary>
    Private Sub CreateShortcut(strCmdOption As String, strLinkName As String)
        Try
            Dim LinkPath As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory), strLinkName & ".lnk")
            Dim TargetPath As String = Application.ExecutablePath

            'WshShellのCLSID
            Dim CLSID_WshShell As New Guid("72C24DD5-D70A-438B-8A42-98424B88AFB8")
            ' WshShell is created from its ProgID, the same COM class as this CLSID, so no interop
            ' type is constructed with New.
            Dim wsh As IWshRuntimeLibrary.WshShell = DirectCast(CreateObject("WScript.Shell"), IWshRuntimeLibrary.WshShell)
            Dim shortcut As IWshRuntimeLibrary.IWshShortcut = CType(wsh.CreateShortcut(LinkPath), IWshRuntimeLibrary.IWshShortcut)
            shortcut.TargetPath = TargetPath
            shortcut.Arguments = strCmdOption
            shortcut.WorkingDirectory = Application.StartupPath
            shortcut.Hotkey = ""
            ' 1 is the normal window style; the icon is the one at index 1 in this executable's
            ' resources, the second since the index starts at 0.
            shortcut.WindowStyle = 1
            shortcut.Description = strLinkName & Localizer.Localize(" - いじくるLite", " - ZensaVan")
            shortcut.IconLocation = Application.ExecutablePath & ",1"

            shortcut.Save()
            ' Released only after Save, because the shortcut object must stay alive until it is
            ' written.
            ' Only a COM object is released; the WScript.Shell stand-in off Windows is none.
            If System.Runtime.InteropServices.Marshal.IsComObject(wsh) Then
                System.Runtime.InteropServices.Marshal.FinalReleaseComObject(shortcut)
                System.Runtime.InteropServices.Marshal.FinalReleaseComObject(wsh)
            End If

            ' The Japanese message is built from the caption; the English one is fixed.
            MsgBox(Localizer.Localize(strLinkName & "するためのショートカットを作成しました。", "Create Shortcut has been completed."), MsgBoxStyle.Information, Me.Text)
        Catch ex As Exception
            MsgBox(Localizer.Localize(strLinkName & "するためのショートカットの作成に失敗しました - ", "Cannot create a shotcut item - ") & ex.ToString, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    Private Sub ButtonOpenStartup_AL_RUN_Click(sender As Object, e As EventArgs) Handles ButtonOpenStartup_AL_RUN.Click
        ' CommonStartup is the folder shared by all users and Startup the current user's; the
        ' shell opens each in a folder window.
        Process.Start(Environment.GetFolderPath(Environment.SpecialFolder.CommonStartup))
    End Sub

    Private Sub ButtonStartup__KO_RUN_Click(sender As Object, e As EventArgs) Handles ButtonStartup__KO_RUN.Click
        Process.Start(Environment.GetFolderPath(Environment.SpecialFolder.Startup))
    End Sub

    Private Sub ButtonOpenTaskMgr_AL_RUN_Click(sender As Object, e As EventArgs) Handles ButtonOpenTaskMgr_AL_RUN.Click, ButtonOpenTaskMgr_KO_RUN.Click
        ''' Windows 7以前のOSはmsconfig.exeを起動
        If (Environment.OSVersion.Version.Major * 100 + Environment.OSVersion.Version.Minor <= 601) Then
            Process.Start("msconfig.exe", "/4")
        Else
            Process.Start("Taskmgr.exe", "/0 /Startup")
        End If
    End Sub

End Class
