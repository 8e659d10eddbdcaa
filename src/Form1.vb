' Lets the user view and edit the Run and RunOnce startup entries of the machine and current-user
' hives, switch two folder context-menu entries that open a command prompt, set the MaxAllowedZone
' restriction for compiled help files, and shut down, reboot or log off Windows. Form1_Load either
' acts on a single command-line option and closes, or fills four list views through BootRunLoad
' and the other tab through OtherTabLoad, with each page carrying a TabStatus in its Tag. Add,
' edit and delete handlers change only the list views and set that TabStatus's changed flag.
' Button1_Click then passes each page to BootRunSave or OtherTabSave, which write the registry
' only for pages flagged as changed. The shutdown buttons first enable the shutdown privilege
' through AdjustToken, and the shortcut buttons create desktop links that start this program again
' with the matching option.
Imports System.Runtime.InteropServices

Public Class Form1
#Region "Win32API・型"
    ''' <summary>シャットダウンフラグ。続き</summary>
    Public Enum ExitWindows As Integer
        ''' <summary>すべてのプログラムを終了し、ログオフする</summary>
        EWX_LOGOFF = &H0
        ''' <summary>すべてのプログラムを終了し、シャットダウンする(電源を切る)</summary>
        EWX_SHUTDOWN = &H1
        ''' <summary>すべてのプログラムを終了し、再起動する</summary>
        EWX_REBOOT = &H2
        ''' <summary>すべてのプログラムを終了し、電源を切る</summary>
        EWX_POWEROFF = &H8
        ''' <summary>すべてのアプリケーションを再起動する
        ''' すべてのプログラムを終了させずにシャットダウンする場合、
        ''' このフラグは使わないこと
        ''' Windows 2000/XPのみ</summary>
        EWX_RESTARTAPPS = &H40
        ''' <summary>何らかの理由で応答しないプログラムを無視してシャットダウンを行う</summary>
        EWX_FORCE = &H4
        ''' <summary>WM_QUERYENDSESSION&WM_ENDSESSIONメッセージを呼ばずに即座にシャットダウンする
        ''' 基本的にはこのフラグを使用してはいけないと、MSDNで注意喚起されている</summary>
        EWX_FORCEIFHUNG = &H10
    End Enum
    ''' <summary>
    ''' Returns False when the request cannot be started, and every caller below passes 0 as
    ''' dwReason. The flags are separate bits, so REBOOT (2) and FORCE (4) combine to 6 whether they
    ''' are joined with Or or with +.
    ''' </summary>
    <DllImport("user32.dll", SetLastError:=True)> _
    Public Shared Function ExitWindowsEx(ByVal uFlags As ExitWindows, _
                                         ByVal dwReason As Integer) As Boolean
    End Function

    ' アクセス・トークン・アクセス権のフラグ
    Const TOKEN_QUERY As Integer = &H8
    ''' <summary>
    ''' AdjustToken opens the token with both rights, &amp;H20 Or &amp;H8 = &amp;H28, so that the
    ''' same handle can be queried and have its privileges adjusted.
    ''' </summary>
    Const TOKEN_ADJUST_PRIVILEGES As Integer = &H20
    ' 特権属性のフラグ
    Const SE_PRIVILEGE_ENABLED As Integer = &H2
    ' シャットダウン特権の名前
    Const SE_SHUTDOWN_NAME As String = "SeShutdownPrivilege"
    ' SE_SHUTDOWN_NAME, SE_SECURITY_NAME 特権を持つアクセス・トークン
    <StructLayout(LayoutKind.Sequential, Pack:=1)> _
    Private Structure TOKEN_PRIVILEGES
        ''' <summary>
        ''' With Pack:=1, one Integer, one Long and one Integer take 16 bytes with no padding: a
        ''' count followed by a single LUID-and-attributes entry. The structure can therefore
        ''' describe only one privilege per call.
        ''' </summary>
        Dim PrivilegeCount As Integer  ' 特権属性の配列の要素数
        ''' <summary>
        ''' This 64-bit field receives the LUID that LookupPrivilegeValue fills through its ByRef
        ''' argument.
        ''' </summary>
        Dim Luid As Long               ' (Windows.hで定義) 要素の型 LUID_AND_ATTRIBUTES
        Dim Attributes As Integer      ' (Windows.hで定義) 同上
    End Structure
    <DllImport("kernel32.dll", SetLastError:=True)> _
    Private Shared Function GetCurrentProcess() As IntPtr
        '関数の戻り値はハンドルなので、IntPtr型。
        '引数は無し。自分自身のプロセスを示す疑似ハンドルを返すので、
        ' GetCurrentProcess()の戻り値に対してはCloseHandle()を呼ばないこと。
    End Function
    ' アクセス・トークンを開く
    <DllImport("advapi32.dll", SetLastError:=True)> _
    Private Shared Function OpenProcessToken(ByVal ProcessHandle As IntPtr, _
                                             ByVal DesiredAccess As Integer, _
                                             ByRef TokenHandle As IntPtr) As Boolean
        '1番目の引数('GetCurrentProcess()'の戻り値)は、操作対象のプロセス・ハンドル。
        '2番目の引数(今回は'TOKEN_ADJUST_PRIVILEGES Or TOKEN_QUERY'を渡す)は、
        ' アクセス権のフラグの組み合わせ。
        '3番目の引数('TokenHandle')は、OUT引数なので'TokenHandle'を参照渡しにすること。
    End Function
    ' 同、閉じる
    <DllImport("kernel32.dll", SetLastError:=True)> _
    Private Shared Function CloseHandle(ByVal hHandle As IntPtr) As Boolean
        '1番目の引数('TokenHandle')は、CloseHandle()の対象のハンドル。
    End Function
    ' 特権に対応する LUID を求める
    <DllImport("advapi32.dll", SetLastError:=True, _
                            CharSet:=CharSet.Auto)> _
    Private Shared Function LookupPrivilegeValue(ByVal lpSystemName As String, _
                                                 ByVal lpName As String, _
                                                 ByRef lpLuid As Long) As Boolean
        '1番目の引数('Nothing'を渡す)には、
        ' 対象のシステム名を渡す。
        ' 'Nothing'を渡した場合は、ローカル・システムに対して
        '2番目の引数('"SeDebugPrivilege"'などを渡す)には、
        ' Win32SDK中のWinnt.hに定義されている名前を渡す。
        '3番目の引数('assgName'.'Luid'をセットしておく)に、
        ' 特権に対応する LUID が返される。
    End Function
    ' アクセス・トークンの特権属性を変更する
    <DllImport("advapi32.dll", SetLastError:=True)> _
    Private Shared Function AdjustTokenPrivileges(ByVal TokenHandle As IntPtr, _
                                                  ByVal DisableAllPrivileges As Boolean, _
                                                  ByRef NewState As TOKEN_PRIVILEGES, _
                                                  ByVal BufferLength As Integer, _
                                                  ByVal PreviousState As IntPtr, _
                                                  ByVal ReturnLength As IntPtr) As Boolean
        '1番目の引数('TokenHandle')は、操作対象の
        ' アクセス・トークンを表すハンドル。
        '2番目の引数('False'を渡す)は、
        ' すべての特権を無効にするなら'True'。
        '3番目の引数('newState')は、
        ' TOKEN_PRIVILEGES構造体へのポインタ渡し。
        ' 特権が1つだけなら、次のようにセットしておくのもアリ。
        ' *-自プロセス利用なら　.PrivilegeCount = 1
        '                       .Luid＝特権のLUID(LookupPrivilegeValueで求める※)
        '                       .Attributes = SE_PRIVILEGE_ENABLED = &H2
        ' ※操作するプロセスが異なるなら、プロセス用のアクセス・トークンを得て
        '   LookupPrivilegeValue()を実行する事
        '4番目の引数は、
        ' 'newState'の示すメモリ・エリアのサイズ。
        '5番目の引数('ByVal IntPtr.Zero'を渡す)は、
        ' 以前の状態を格納するメモリ・エリアへのポインタ。
        ' C#ならnullだけどVBはIntPtr.Zeroで。
        '6番目の引数('ByVal IntPtr.Zero'を渡す)は、
        ' 必要なバッファのサイズを格納するメモリ・エリアへのポインタ。
        ' C#ならnullだけどVBはIntPtr.Zeroで。
        '関数の戻り値は、全権限の変更が成功したか否か。
        '一部だけの変更に成功した場合でも'True'を返すので要注意。
        '全権限の変更が成功した場合のみ、GetLasrError()は
        'ERROR_SUCCESS(&H0)を返す。
    End Function
#End Region
#Region "Win32ラッパー関数"
    ''' <summary>
    ''' Enables SeShutdownPrivilege on this process's own token before ExitWindowsEx is called, and
    ''' does nothing on non-NT platforms. The steps run in a fixed order: open the token, look up
    ''' the privilege's LUID into the structure, enable it, then close the token. No return value is
    ''' tested, so a failed step does not stop the steps after it.
    ''' </summary>
    Public Shared Sub AdjustToken()
        Dim processHandle, tokenHandle As IntPtr
        Dim tokenPrivilege As TOKEN_PRIVILEGES

        'シャットダウンのための特権を有効にする
        If Environment.OSVersion.Platform = PlatformID.Win32NT Then
            'プロセス・ハンドルを得る
            processHandle = GetCurrentProcess()
            'プロセス用のアクセス・トークンを開く
            Call OpenProcessToken(processHandle, _
                TOKEN_ADJUST_PRIVILEGES Or TOKEN_QUERY, _
                tokenHandle)
            'アクセス・トークンの特権を変更する
            tokenPrivilege = New TOKEN_PRIVILEGES
            ' One entry, marked enabled (&H2). Because DisableAllPrivileges is False below, only
            ' this entry changes and every other privilege stays as it is.
            tokenPrivilege.Attributes = SE_PRIVILEGE_ENABLED
            tokenPrivilege.PrivilegeCount = 1
            Call LookupPrivilegeValue(Nothing, SE_SHUTDOWN_NAME, tokenPrivilege.Luid)
            ' A BufferLength of 0 together with two zero pointers asks for no copy of the previous
            ' state.
            Call AdjustTokenPrivileges(tokenHandle, False, tokenPrivilege, _
                                       0, IntPtr.Zero, IntPtr.Zero)
            'アクセス・トークンを閉じる
            Call CloseHandle(tokenHandle)
        End If
    End Sub
#End Region

#Region "Form_Load"
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'コマンドオプション
        If Environment.GetCommandLineArgs.Count > 1 Then
            ' Passing True makes the comparison ignore case, so "/S" matches "/s" just as it does
            ' here.
            If String.Compare(Environment.GetCommandLineArgs(1), "/s", True) = 0 Then
                ' The click handler is called with Nothing for both arguments and reads neither.
                ' It still asks for confirmation, so a desktop shortcut made by CreateShortcut
                ' shows only that box.
                ButtonShutdown_Click(Nothing, Nothing)
                ' Closing and leaving the handler here keeps the registry loading below from
                ' running on an option launch.
                Me.Close()
                Exit Sub
            ElseIf String.Compare(Environment.GetCommandLineArgs(1), "/r", True) = 0 Then
                ButtonReboot_Click(Nothing, Nothing)
                Me.Close()
                Exit Sub
            ElseIf String.Compare(Environment.GetCommandLineArgs(1), "/l", True) = 0 Then
                ButtonLogoff_Click(Nothing, Nothing)
                Me.Close()
                Exit Sub
            ElseIf String.Compare(Environment.GetCommandLineArgs(1), "/f", True) = 0 Then
                ButtonForceReboot_Click(Nothing, Nothing)
                Me.Close()
                Exit Sub
            ElseIf String.Compare(Environment.GetCommandLineArgs(1), "/u", True) = 0 Then
                ' Takes the command line after the program and "/u" as it was given, quotes
                ' included. The context menu entry written by OtherTabSave comes back through here
                ' as /u CMD.EXE /K PUSHD "folder".
                ' Shell starts the command with this process's token and returns at once, so the
                ' console gets the same rights as this program.
                Shell(System.Text.RegularExpressions.Regex.Replace(Environment.CommandLine, "^\s*(""[^""]*""|[^\s""])+\s+\S+\s*", ""), AppWinStyle.NormalFocus)
                ' The pattern above strips the first token (quoted or unquoted pieces), the
                ' whitespace, the next token and the whitespace after it. For example,
                ' "C:\Tools\a.exe" /u CMD.EXE /K PUSHD "D:\w" becomes CMD.EXE /K PUSHD "D:\w",
                ' which is what runs.
                Me.Close()
                Exit Sub
            Else
                '不明なオプション
            End If
        End If

        'レジストリ(org)の読み込み
        'UI設定管理
        BootRunLoad(TabPage_AL_RUN, ListView_AL_RUN, Microsoft.Win32.Registry.LocalMachine, _
                    "SOFTWARE\Microsoft\Windows\CurrentVersion\Run")
        ' Each of the four lists pairs a hive with a subkey: LocalMachine entries apply to every
        ' user, and CurrentUser ones to the current user only.
        BootRunLoad(TabPage_AL_ONCE, ListView_AL_ONCE, Microsoft.Win32.Registry.LocalMachine, _
                    "SOFTWARE\Microsoft\Windows\CurrentVersion\RunOnce")
        BootRunLoad(TabPage_KO_RUN, ListView_KO_RUN, Microsoft.Win32.Registry.CurrentUser, _
                    "SOFTWARE\Microsoft\Windows\CurrentVersion\Run")
        BootRunLoad(TabPage_KO_ONCE, ListView_KO_ONCE, Microsoft.Win32.Registry.CurrentUser, _
                    "SOFTWARE\Microsoft\Windows\CurrentVersion\RunOnce")
        ' The other tab is loaded last. Its TabStatus is attached only at the end of OtherTabLoad,
        ' so controls set while loading do not mark it as changed.
        OtherTabLoad(TabPageOther)

        AboutBox1.Text = _
            "　このプログラムはWindowsの環境設定を変更することを主な目的としています。元に戻せるかどうか不安な方は、重要なデータやレジストリのバックアップを取ってからご使用下さい。バックアップは専用のツールやWindows付属のツールを使うか、メインウインドウの「ツール」メニューから呼び出します。" + vbCrLf + _
            "　このプログラムはフリーソフトです。営利・非営利目的に関わらず無償で使用できますが、このプログラムを使用した際に何か障害が発生しても、当方では一切責任を負いませんのであらかじめご了承下さい。" + vbCrLf + _
            "　このプログラムの紹介・再配布は(媒体を問わず)自由に行うことができます。再配布(転載・収録を含む)の際に事前に許可を得る必要はありません。また、紹介する際にアイコンや実行時画面を用いてもかまいません。本ソフトウェアの著作権上の規定は、日本国の法律に準拠することとします。その他の詳細な情報につきましては、ヘルプを参照して下さい。" + vbCrLf + _
            vbCrLf + _
            "※Windowsは米国Microsoft Corporationの米国およびその他の国における登録商標です。" + vbCrLf + _
            "※その他、表示される会社名・製品名などは、一般に各社の登録商標もしくは商標です。"
    End Sub
#End Region

#Region "レジストリ読み込み"
    ''' <summary>
    ''' Fills one list view with the string values of one startup key. It attaches the same new
    ''' TabStatus, with changed False, to both the tab page and the list view, and the list view's
    ''' copy lets the context menu find its tab. The Tags are set before the key is opened, so a
    ''' missing key leaves an empty list that BootRunSave can still write, creating the key at that
    ''' point.
    ''' </summary>
    Private Sub BootRunLoad(ByVal tb As TabPage, ByVal lv As ListView, _
                            ByVal hive As Microsoft.Win32.RegistryKey, ByVal regsubkeyname As String)
        Dim rk As Microsoft.Win32.RegistryKey = Nothing
        Try
            'レジストリ
            'ステータス
            Dim ts As TabStatus
            ts = New TabStatus
            ts.tab = tb
            ts.TabListView = lv
            ts.hive = hive
            ts.regsubkeyname = regsubkeyname
            ts.changed = False
            tb.Tag = ts
            lv.Tag = ts

            ' With no writable flag, OpenSubKey opens the key read-only; all writing is left to
            ' BootRunSave.
            rk = hive.OpenSubKey(regsubkeyname)
            ' キーが無ければ項目なし
            If rk Is Nothing Then Exit Sub
            Dim stResult() As String
            stResult = rk.GetValueNames()
            Dim stValueName As String
            For Each stValueName In stResult
                ' A binary or multi-string value is no command line: it is not listed, and
                ' BootRunSave leaves it in the key.
                If TypeOf rk.GetValue(stValueName) Is Array Then Continue For
                ' A REG_EXPAND_SZ value is listed as written, with its environment names, and its
                ' kind is kept in the Tag, so a later save writes it back the same.
                Dim strt As String = rk.GetValue(stValueName, Nothing, Microsoft.Win32.RegistryValueOptions.DoNotExpandEnvironmentNames)
                ' Column 0 holds the value name and column 1 the command line. The key's default
                ' value, if it is set, appears as a row with an empty name.
                Dim lvItem As ListViewItem = lv.Items.Add(stValueName)
                lvItem.SubItems.Add(strt)
                lvItem.Tag = rk.GetValueKind(stValueName)
            Next
        Catch ex As Exception
            ' An error shows the full exception and stops filling this list, keeping the rows
            ' already added.
            MsgBox(ex.ToString, MsgBoxStyle.Critical, Me.Text)
        Finally
            If rk IsNot Nothing Then rk.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Sets the other tab's controls from the registry in three independent blocks. A missing key
    ''' makes OpenSubKey return Nothing and the next call throw, and that block is then skipped
    ''' silently without affecting the others.
    ''' </summary>
    Private Sub OtherTabLoad(ByVal tb As TabPage)
        Try
            Try
                Dim regkey As Microsoft.Win32.RegistryKey
                regkey = _
                    Microsoft.Win32.Registry.ClassesRoot.OpenSubKey( _
                        "Folder\Shell\MeldetraCmdPromptP\command")
                ' The box is ticked only when the command is exactly the string OtherTabSave
                ' writes. An entry with any other command leaves the box clear, and saving the tab
                ' with the box clear deletes that subkey.
                If regkey.GetValue("") = "CMD.EXE /K PUSHD ""%1""" Then
                    CheckBoxFolderCmd.Checked = True
                End If
                regkey.Close()
                ' The caption is the default value of the parent key, and it is read only when the
                ' entry was recognised.
                If CheckBoxFolderCmd.Checked = True Then
                    regkey = _
                        Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("Folder\Shell\MeldetraCmdPromptP")
                    TextBoxFolderCmd.Text = regkey.GetValue("")
                    regkey.Close()
                End If
            Catch
            End Try
            Try
                Dim regkey As Microsoft.Win32.RegistryKey
                regkey = _
                    Microsoft.Win32.Registry.ClassesRoot.OpenSubKey( _
                        "Folder\Shell\MeldetraCmdPrompt3P\command")
                ' The stored command embeds this program's full path, so the match fails once the
                ' program runs from another location.
                If regkey.GetValue("") = """" + Application.ExecutablePath() + """ /u CMD.EXE /K PUSHD ""%1""" Then
                    CheckBoxFolderCmdAdmin.Checked = True
                End If
                regkey.Close()
                If CheckBoxFolderCmdAdmin.Checked = True Then
                    regkey = _
                        Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("Folder\Shell\MeldetraCmdPrompt3P")
                    TextBoxFolderCmdAdmin.Text = regkey.GetValue("")
                    regkey.Close()
                End If
            Catch
            End Try
            Try
                'CHMファイルの取り扱い
                'ホントはADMX/ADMLファイル雑巾してグローバルポリシーに出すべきだけど
                Dim baseObj As Microsoft.Win32.RegistryKey
                baseObj = Microsoft.Win32.Registry.LocalMachine.OpenSubKey( _
                    "SOFTWARE\Microsoft\HTMLHelp\1.x\ItssRestrictions")
                Dim val As Object
                val = baseObj.GetValue("MaxAllowedZone")
                ' Values 1 to 4 select RadioButton2 to RadioButton5, and 0 or any other value
                ' selects RadioButton1. A missing key throws at GetValue, and the empty Catch then
                ' leaves the radio buttons as they were.
                Select Case val
                    Case 4
                        RadioButton5.Checked = True
                    Case 3
                        RadioButton4.Checked = True
                    Case 2
                        RadioButton3.Checked = True
                    Case 1
                        RadioButton2.Checked = True
                    Case Else
                        RadioButton1.Checked = True
                End Select
                baseObj.Close()
            Catch ex As Exception

            End Try
            ' The Tag is assigned only now, after every control above has been set, because
            ' CheckBoxFolderCmd_CheckedChanged skips marking changes while the Tag is Nothing.
            ' Only the changed field is used for this tab, so the other fields stay Nothing.
            Dim ts As TabStatus
            ts = New TabStatus
            ts.tab = Nothing
            ts.TabListView = Nothing
            ts.hive = Nothing
            ts.regsubkeyname = Nothing
            ts.changed = False
            tb.Tag = ts
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' 訪問したら、色を変える
        LinkLabel1.LinkVisited = True
        ' Process.Start opens the label's text with its default handler; for a web address, that
        ' is the default browser.
        System.Diagnostics.Process.Start(LinkLabel1.Text)
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        If MsgBox("終了してもよろしいですか?", MsgBoxStyle.Question + MsgBoxStyle.OkCancel, Me.Text) = MsgBoxResult.Ok Then
            Me.Close()
        End If
    End Sub
#End Region

#Region "ボタンクリック"
    ' キーの文字列比較関数
    ' Case is ignored, as in registry value names.
    Private Function lvHasKey(ByVal lv As ListView, ByVal key As String)
        ' A linear scan over column 0 that ignores case, so a new "RUN1" counts as a duplicate of
        ' an existing "Run1" and is refused.
        For Each lvitem As ListViewItem In lv.Items
            If String.Compare(lvitem.Text, key, True) = 0 Then
                Return True
            End If
        Next
        Return False
    End Function
    ''' <summary>
    ''' Shows the dialog again after each duplicate-name refusal, until a unique name is confirmed
    ''' or the dialog is cancelled. The same dialog instance is reused, so the user's typing
    ''' survives the retry. A new row has no Tag, so BootRunSave stores it as REG_SZ. A blank name
    ''' is not refused, and saving it writes the key's default value.
    ''' </summary>
    Private Sub ButtonAdd_CMN_Click(ByVal tb As TabPage, ByVal lv As ListView)
        Dim ed As New AddEditDialog
        ed.Text = "項目の追加"
        Do While DialogResult.OK = ed.ShowDialog()
            If Not lvHasKey(lv, ed.TextBoxName.Text) Then
                Dim lvitem As ListViewItem
                lvitem = lv.Items.Add(ed.TextBoxName.Text)
                lvitem.SubItems.Add(ed.TextBoxCmdLine.Text)
                Dim ts As TabStatus
                ts = CType(tb.Tag, TabStatus)
                ' Marking the tab here makes the next Button1_Click rewrite this tab's key.
                ts.changed = True
                Exit Sub
            End If
            MsgBox("「任意の名前」が他の項目と重複しています。", MsgBoxStyle.Exclamation, "項目の追加")
        Loop
    End Sub
    ''' <summary>
    ''' Edits the first selected row in place. Its Tag, and with it the stored value kind, is kept,
    ''' so an edited REG_EXPAND_SZ entry is saved as one.
    ''' </summary>
    Private Sub ButtonEdit_CMN_Click(ByVal tb As TabPage, ByVal lv As ListView)
        Dim ed As New AddEditDialog
        If lv.SelectedItems.Count < 1 Then
            MsgBox("編集したい項目を選択してください。", MsgBoxStyle.Exclamation, "項目の編集")
            Exit Sub
        End If
        ed.Text = "項目の編集"
        ed.TextBoxName.Text = lv.SelectedItems.Item(0).Text
        ed.TextBoxCmdLine.Text = lv.SelectedItems.Item(0).SubItems(1).Text
        Do While DialogResult.OK = ed.ShowDialog()
            ' The current name is tested first, ignoring case, so keeping the name, or changing
            ' only its case, does not collide with the item itself in lvHasKey.
            If String.Compare(ed.TextBoxName.Text, lv.SelectedItems.Item(0).Text, True) = 0 Then
                lv.SelectedItems.Item(0).Text = ed.TextBoxName.Text
                lv.SelectedItems.Item(0).SubItems(1).Text = ed.TextBoxCmdLine.Text
                Dim ts As TabStatus
                ts = CType(tb.Tag, TabStatus)
                ts.changed = True
                Exit Sub
            End If
            ' A different name is accepted only if no other row already uses it, ignoring case.
            If lvHasKey(lv, ed.TextBoxName.Text) = False Then
                lv.SelectedItems.Item(0).Text = ed.TextBoxName.Text
                lv.SelectedItems.Item(0).SubItems(1).Text = ed.TextBoxCmdLine.Text

                Dim ts As TabStatus
                ts = CType(tb.Tag, TabStatus)
                ts.changed = True
                Exit Sub
            End If
            MsgBox("「任意の名前」が他の項目と重複しています。", MsgBoxStyle.Exclamation, "項目の編集")
        Loop
    End Sub
    ''' <summary>
    ''' Removes only the first selected row, after confirmation. The registry value disappears only
    ''' when BootRunSave later rewrites the key.
    ''' </summary>
    Private Sub ButtonDel_CMN_Click(ByVal tb As TabPage, ByVal lv As ListView)
        Dim lvItem As ListViewItem
        If lv.SelectedItems.Count < 1 Then
            MsgBox("削除したい項目を選択してください。", MsgBoxStyle.Exclamation, "項目の削除")
            Exit Sub
        End If
        If MsgBox("選択している項目を削除してもよろしいですか。", MsgBoxStyle.Question + MsgBoxStyle.OkCancel, "項目の削除") = MsgBoxResult.Ok Then
            lvItem = lv.SelectedItems.Item(0)
            lvItem.Remove()

            Dim ts As TabStatus
            ts = CType(tb.Tag, TabStatus)
            ts.changed = True
        End If
    End Sub

    ''' <summary>
    ''' Each tab's three buttons pass their own tab page and list view to the shared routines above.
    ''' </summary>
    Private Sub ButtonAdd_AL_RUN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdd_AL_RUN.Click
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

#End Region

#Region "lvダブルクリック"
    ''' <summary>
    ''' A double-click acts like the tab's edit button only when a row is selected; otherwise
    ''' nothing happens.
    ''' </summary>
    Private Sub ListView_AL_RUN_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView_AL_RUN.MouseDoubleClick
        If ListView_AL_RUN.SelectedItems.Count > 0 Then
            ButtonEdit_AL_RUN_Click(sender, e)
        End If
    End Sub
    Private Sub ListView_AL_ONCE_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView_AL_ONCE.MouseDoubleClick
        If ListView_AL_ONCE.SelectedItems.Count > 0 Then
            ButtonEdit_AL_ONCE_Click(sender, e)
        End If
    End Sub
    Private Sub ListView_KO_RUN_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView_KO_RUN.MouseDoubleClick
        If ListView_KO_RUN.SelectedItems.Count > 0 Then
            ButtonEdit_KO_RUN_Click(sender, e)
        End If
    End Sub
    Private Sub ListView_KO_ONCE_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView_KO_ONCE.MouseDoubleClick
        If ListView_KO_ONCE.SelectedItems.Count > 0 Then
            ButtonEdit_KO_ONCE_Click(sender, e)
        End If
    End Sub
#End Region


#Region "コンテキストメニュー"
    ''' <summary>
    ''' Menu items 1 and 2, edit and delete, are enabled only when the list view that opened the
    ''' menu has a selected row. The cast requires that the menu is attached only to list views.
    ''' </summary>
    Private Sub ContextMenuStrip1_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        Dim lv As ListView = CType(ContextMenuStrip1.SourceControl, ListView)
        If 0 = lv.SelectedItems.Count Then
            ContextMenuStrip1.Items.Item(1).Enabled = False ' 編集
            ContextMenuStrip1.Items.Item(2).Enabled = False ' 削除
        Else
            ContextMenuStrip1.Items.Item(1).Enabled = True ' 編集
            ContextMenuStrip1.Items.Item(2).Enabled = True ' 削除
        End If
    End Sub

    Private Sub ToolStripMenuItemAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemAdd.Click
        Dim lv As ListView = CType(ContextMenuStrip1.SourceControl, ListView)
        ' The tab page is taken from the TabStatus that BootRunLoad stored in the list view's Tag.
        ButtonAdd_CMN_Click(CType(lv.Tag, TabStatus).tab, lv)
    End Sub
    Private Sub ToolStripMenuItemEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemEdit.Click
        Dim lv As ListView = CType(ContextMenuStrip1.SourceControl, ListView)
        ButtonEdit_CMN_Click(CType(lv.Tag, TabStatus).tab, lv)
    End Sub
    Private Sub ToolStripMenuItemDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemDel.Click
        Dim lv As ListView = CType(ContextMenuStrip1.SourceControl, ListView)
        ButtonDel_CMN_Click(CType(lv.Tag, TabStatus).tab, lv)
    End Sub

#End Region

#Region "その他"
    Private Sub ButtonHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonHelp.Click
        Try
            ' The manual lies in the program folder, whatever the current directory.
            System.Diagnostics.Process.Start(System.IO.Path.Combine(Application.StartupPath, "ZensaVan.txt"))
        Catch ex As Exception
            MsgBox("ZensaVan.txtを開けません。", MsgBoxStyle.Critical, "説明書を開く")
        End Try
    End Sub

#End Region
    ''' <summary>
    ''' Every save runs, one after another, because each result is tested in its own If rather than
    ''' combined with OrElse. The message reports whether any page was actually written.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim isChangeExist As Boolean
        isChangeExist = False
        ' レジストリありの設定
        If BootRunSave(TabPage_AL_RUN) Then isChangeExist = True
        If BootRunSave(TabPage_AL_ONCE) Then isChangeExist = True
        If BootRunSave(TabPage_KO_RUN) Then isChangeExist = True
        If BootRunSave(TabPage_KO_ONCE) Then isChangeExist = True
        ' 他の設定
        If OtherTabSave(TabPageOther) Then isChangeExist = True
        If isChangeExist Then
            MsgBox("設定の書き込みが完了しました。", MsgBoxStyle.Information, Me.Text)
        Else
            MsgBox("更新された設定はありません。", MsgBoxStyle.Information, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' Does nothing and returns False unless the page's changed flag is set. Otherwise it replaces
    ''' the key's string values with the list's rows and returns True. On an error the flag stays
    ''' set, so a later save tries again, and False is returned.
    ''' </summary>
    Private Function BootRunSave(ByVal tb As TabPage)
        Try
            '処理
            Dim ts As TabStatus
            ts = CType(tb.Tag, TabStatus)
            If ts.changed Then
                ' 変更した項目はこの中
                Dim rk As Microsoft.Win32.RegistryKey
                ' CreateSubKey opens the key for writing, and creates it if BootRunLoad found
                ' none.
                rk = ts.hive.CreateSubKey(ts.regsubkeyname)
                ' いったん消す
                Dim stResult() As String
                stResult = rk.GetValueNames()
                Dim stValueName As String
                For Each stValueName In stResult
                    ' Every value in the key but a binary or multi-string one is removed and the
                    ' list is written back in full, so a row deleted in the list disappears, and so
                    ' does anything another program added to the key after this form loaded.
                    If Not TypeOf rk.GetValue(stValueName) Is Array Then rk.DeleteValue(stValueName)
                Next
                ' 改めて入れる
                Dim lvItem As ListViewItem
                ' Rows are written in list order. Names are unique regardless of case, as lvHasKey
                ' ensures, so no SetValue overwrites another row.
                For Each lvItem In ts.TabListView.Items
                    ' An entry loaded as REG_EXPAND_SZ is written back as one; every other entry is
                    ' stored as REG_SZ.
                    rk.SetValue(lvItem.Text, lvItem.SubItems(1).Text, If(lvItem.Tag = Microsoft.Win32.RegistryValueKind.ExpandString, Microsoft.Win32.RegistryValueKind.ExpandString, Microsoft.Win32.RegistryValueKind.String))
                Next
                rk.Close()
                ts.changed = False
                Return True
            End If
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Critical, Me.Text)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Writes the other tab's three settings when its changed flag is set, each in its own Try so
    ''' that one failure does not stop the rest. The two menu blocks drop their errors silently,
    ''' while the help block shows them. Once the blocks have run, the flag is cleared and True is
    ''' returned, whatever the blocks did.
    ''' </summary>
    Private Function OtherTabSave(ByVal tb As TabPage)
        Try
            'レジストリ
            Dim ts As TabStatus
            ts = CType(tb.Tag, TabStatus)

            If ts.changed Then
                Try
                    Dim regkey As Microsoft.Win32.RegistryKey
                    Dim base2key As Microsoft.Win32.RegistryKey
                    ' A ticked box writes the caption as the key's default value and adds a
                    ' command subkey that opens a console in the clicked folder. When the entry is
                    ' used, %1 is replaced by that folder's path.
                    If CheckBoxFolderCmd.Checked = True Then
                        regkey = _
                            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey( _
                                "Folder\Shell\MeldetraCmdPromptP")
                        ' An empty caption is replaced by the default text, so the menu entry
                        ' never has a blank label.
                        If TextBoxFolderCmd.Text = "" Then TextBoxFolderCmd.Text = "コマンドプロンプト"
                        regkey.SetValue("", TextBoxFolderCmd.Text)
                        base2key = regkey.CreateSubKey("command")
                        base2key.SetValue("", "CMD.EXE /K PUSHD ""%1""")
                        base2key.Close()
                        regkey.Close()
                    Else
                        regkey = _
                            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey( _
                                "Folder\Shell")
                        ' Clearing an unset entry does nothing.
                        regkey.DeleteSubKeyTree("MeldetraCmdPromptP", False)
                        regkey.Close()
                    End If
                Catch ex As Exception

                End Try
                Try
                    Dim regkey As Microsoft.Win32.RegistryKey
                    Dim base2key As Microsoft.Win32.RegistryKey
                    If CheckBoxFolderCmdAdmin.Checked = True Then
                        regkey = _
                            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey( _
                                "Folder\Shell\MeldetraCmdPrompt3P")
                        If TextBoxFolderCmdAdmin.Text = "" Then TextBoxFolderCmdAdmin.Text = "管理者：コマンドプロンプト"
                        regkey.SetValue("", TextBoxFolderCmdAdmin.Text)
                        base2key = regkey.CreateSubKey("command")
                        ' This command restarts the program with /u, so Form1_Load hands the rest
                        ' of the line to Shell. The string must match the one OtherTabLoad
                        ' compares against, or the box appears clear on the next start.
                        base2key.SetValue("", """" + Application.ExecutablePath() + """" + " /u CMD.EXE /K PUSHD ""%1""")
                        base2key.Close()
                        regkey.Close()
                    Else
                        regkey = _
                            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey( _
                                "Folder\Shell")
                        regkey.DeleteSubKeyTree("MeldetraCmdPrompt3P", False)
                        regkey.Close()
                    End If
                Catch ex As Exception

                End Try

                Try
                    ' RadioButton1 to RadioButton5 map to 0 to 4, the reverse of the mapping in
                    ' OtherTabLoad, and 0 is written when none is checked.
                    Dim ChmCheck As Integer = 0
                    If RadioButton1.Checked = True Then ChmCheck = 0
                    If RadioButton2.Checked = True Then ChmCheck = 1
                    If RadioButton3.Checked = True Then ChmCheck = 2
                    If RadioButton4.Checked = True Then ChmCheck = 3
                    If RadioButton5.Checked = True Then ChmCheck = 4

                    Dim regkey As Microsoft.Win32.RegistryKey
                    regkey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey( _
                        "SOFTWARE\Microsoft\HTMLHelp\1.x\ItssRestrictions")
                    ' An Integer is stored as a DWORD value. Writing under LocalMachine can be
                    ' refused, and any resulting error is shown by the Catch below.
                    regkey.SetValue("MaxAllowedZone", ChmCheck)
                    regkey.Close()
                Catch ex As Exception
                    MsgBox(ex.ToString, MsgBoxStyle.Critical, Me.Text)
                End Try

                ts.changed = False
                Return True
            End If
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Critical, Me.Text)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' One handler serves every control on the other tab. It marks the tab changed once loading has
    ''' attached its TabStatus, then enables each caption box together with its check box and fills
    ''' an empty enabled caption with the default. Setting Text here raises TextChanged and
    ''' re-enters this handler once; that second pass finds the text filled and changes nothing
    ''' more.
    ''' </summary>
    Private Sub CheckBoxFolderCmd_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxFolderCmd.CheckedChanged, TextBoxFolderCmd.TextChanged, CheckBoxFolderCmdAdmin.CheckedChanged, TextBoxFolderCmdAdmin.TextChanged, RadioButton1.CheckedChanged, RadioButton2.CheckedChanged, RadioButton3.CheckedChanged, RadioButton4.CheckedChanged, RadioButton5.CheckedChanged
        If Not (TabPageOther.Tag Is Nothing) Then
            Dim ts As TabStatus
            ts = CType(TabPageOther.Tag, TabStatus)
            ts.changed = True
        End If
        Dim Enabled As Boolean
        Enabled = CheckBoxFolderCmd.Checked
        LabelFolderCmd.Enabled = Enabled
        TextBoxFolderCmd.Enabled = Enabled
        If Enabled = True Then
            If TextBoxFolderCmd.Text = "" Then TextBoxFolderCmd.Text = "コマンドプロンプト"
        End If
        Enabled = CheckBoxFolderCmdAdmin.Checked
        LabelFolderCmdAdmin.Enabled = Enabled
        TextBoxFolderCmdAdmin.Enabled = Enabled
        If Enabled = True Then
            If TextBoxFolderCmdAdmin.Text = "" Then TextBoxFolderCmdAdmin.Text = "管理者：コマンドプロンプト"
        End If
    End Sub

    ''' <summary>
    ''' Asks first, then enables the shutdown privilege before requesting a power-off with
    ''' EWX_POWEROFF (8).
    ''' </summary>
    Private Sub ButtonShutdown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonShutdown.Click
        If MsgBox("Windowsをシャットダウンしてもよろしいですか?", MsgBoxStyle.Question + MsgBoxStyle.OkCancel, Me.Text) = MsgBoxResult.Ok Then
            Call AdjustToken()
            ExitWindowsEx(ExitWindows.EWX_POWEROFF, 0)
        End If
    End Sub

    Private Sub ButtonReboot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonReboot.Click
        If MsgBox("Windowsを再起動してもよろしいですか?", MsgBoxStyle.Question + MsgBoxStyle.OkCancel, Me.Text) = MsgBoxResult.Ok Then
            Call AdjustToken()
            ExitWindowsEx(ExitWindows.EWX_REBOOT, 0)
        End If
    End Sub

    ''' <summary>
    ''' The same sequence, using EWX_LOGOFF (0), which ends the current user's session.
    ''' </summary>
    Private Sub ButtonLogoff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLogoff.Click
        If MsgBox("現在のユーザーからログオフしてもよろしいですか?", MsgBoxStyle.Question + MsgBoxStyle.OkCancel, Me.Text) = MsgBoxResult.Ok Then
            Call AdjustToken()
            ExitWindowsEx(ExitWindows.EWX_LOGOFF, 0)
        End If
    End Sub

    ''' <summary>
    ''' REBOOT plus FORCE passes 2 + 4 = 6 as the flags.
    ''' </summary>
    Private Sub ButtonForceReboot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonForceReboot.Click
        If MsgBox("Windowsを強制再起動してもよろしいですか?", MsgBoxStyle.Question + MsgBoxStyle.OkCancel, Me.Text) = MsgBoxResult.Ok Then
            Call AdjustToken()
            ExitWindowsEx(ExitWindows.EWX_REBOOT + ExitWindows.EWX_FORCE, 0)
        End If
    End Sub

    ''' <summary>
    ''' Each shortcut button passes an option that Form1_Load recognises, along with the link name;
    ''' /s here leads back to ButtonShutdown_Click.
    ''' </summary>
    Private Sub ButtonShutdownLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonShutdownLink.Click
        If MsgBox("Windowsをシャットダウンするショートカットをデスクトップに作成してもよろしいですか?", MsgBoxStyle.Question + MsgBoxStyle.OkCancel, Me.Text) = MsgBoxResult.Ok Then
            Call CreateShortcut("/s", "Windowsをシャットダウン")
        End If
    End Sub

    Private Sub ButtonRebootLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRebootLink.Click
        If MsgBox("Windowsを再起動するショートカットをデスクトップに作成してもよろしいですか?", MsgBoxStyle.Question + MsgBoxStyle.OkCancel, Me.Text) = MsgBoxResult.Ok Then
            Call CreateShortcut("/r", "Windowsを再起動")
        End If
    End Sub

    Private Sub ButtonLogoffLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLogoffLink.Click
        If MsgBox("現在のユーザーからログオフするショートカットをデスクトップに作成してもよろしいですか?", MsgBoxStyle.Question + MsgBoxStyle.OkCancel, Me.Text) = MsgBoxResult.Ok Then
            Call CreateShortcut("/l", "現在のユーザーからログオフ")
        End If
    End Sub

    Private Sub ButtonForceRebootLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonForceRebootLink.Click
        If MsgBox("Windowsを強制再起動するショートカットをデスクトップに作成してもよろしいですか?", MsgBoxStyle.Question + MsgBoxStyle.OkCancel, Me.Text) = MsgBoxResult.Ok Then
            Call CreateShortcut("/f", "Windowsを強制再起動")
        End If
    End Sub

    ''' <summary>
    ''' Saves a .lnk on the user's desktop that runs this program with one option, using the
    ''' program's own folder as the working directory. The COM object is created from a class ID and
    ''' cast to WshShell before the shortcut is built.
    ''' </summary>
    Private Sub CreateShortcut(ByVal strCmdOption As String, ByVal strLinkName As String)
        Try
            Dim linkpath As String '作成するリンクのパス
            Dim filepath As String 'リンク作成対象のパス
            ' For example, strLinkName "Windowsを再起動" gives the Desktop folder path joined with
            ' "Windowsを再起動.lnk".
            linkpath = System.IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory), strLinkName & ".lnk")
            filepath = Application.ExecutablePath

            Dim tWshShellObj As Type = Type.GetTypeFromCLSID(New System.Guid("72C24DD5-D70A-438B-8A42-98424B88AFB8"))
            Dim WshShell As IWshRuntimeLibrary.WshShell = DirectCast(Activator.CreateInstance(tWshShellObj), IWshRuntimeLibrary.WshShell)
            Dim shc As IWshRuntimeLibrary.IWshShortcut = _
                DirectCast(WshShell.CreateShortcut(linkpath), IWshRuntimeLibrary.IWshShortcut)

            shc.TargetPath = filepath               ' ショートカットのリンク先
            shc.Arguments = strCmdOption            ' 引数
            shc.WorkingDirectory = Application.StartupPath  ' 作業フォルダ
            shc.Hotkey = "" ' ショートカット キー
            shc.WindowStyle = 1                     ' 表示モード（1:通常の大きさのウインドウ、3:最大化のウインドウ、7:最小化のウインドウ）
            shc.Description = strLinkName + " - いじくるLite"      ' コメント
            ' The ",1" suffix picks the icon at index 1 in the executable, which is the second
            ' icon, not the first.
            shc.IconLocation = Application.ExecutablePath() + ",1"   ' アイコン
            shc.Save()


            ' Both COM wrappers are released after Save and before the message box is shown.
            Runtime.InteropServices.Marshal.FinalReleaseComObject(shc)
            Runtime.InteropServices.Marshal.FinalReleaseComObject(WshShell)
            MsgBox(strLinkName + "するためのショートカットを作成しました。", MsgBoxStyle.Information, Me.Text)
        Catch ex As Exception
            ' The full exception text is appended to the failure message.
            MsgBox(strLinkName + "するためのショートカットの作成に失敗しました - " + ex.ToString(), MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

End Class
