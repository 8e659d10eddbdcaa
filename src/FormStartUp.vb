' Decides at launch what the program does. It first sets the UI culture and Localizer.modeJP,
' using MELDETRA_LANG or else the system culture. It then reads the first command-line argument.
' Some switches run a single action (change a timestamp, shut down, reboot, log off, force a
' reboot, start another command) and close without showing the main window. The rest choose which
' tab FormMainWindow opens on. AdjustToken and the Win32 declarations below enable
' SeShutdownPrivilege in the process token, which ExitWindowsEx needs before it can shut the
' system down.
Imports System.Threading

Public Class FormStartUp

    Private Sub FormStartUp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' MELDETRA_LANG overrides the system UI culture. "JA" in any case selects Japanese, and any
        ' other set value selects English.
        Dim s As String = System.Environment.GetEnvironmentVariable("MELDETRA_LANG")
        ' The JA branch changes only the culture, and modeJP keeps its default of True.
        If s IsNot Nothing AndAlso s.ToUpper = "JA" Then
            Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("ja", False)
        ElseIf s IsNot Nothing AndAlso s.ToUpper <> "JA" Then
            Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("en", False)
            Localizer.modeJP = False
        ElseIf Thread.CurrentThread.CurrentUICulture.Name.StartsWith("ja") OrElse Thread.CurrentThread.CurrentUICulture.Name.StartsWith("en") Then
            If Thread.CurrentThread.CurrentUICulture.Name.StartsWith("en") Then
                Localizer.modeJP = False
            End If
        Else
            ' Any other culture, such as de-DE, falls back to English for both the UI culture and
            ' Localize.
            Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("en", False)
            Localizer.modeJP = False
        End If

        ' Tab index for the main window, which stays 0 when there is no switch or the switch is
        ' not recognised.
        Dim sno As Integer = 0
        ' Argument 0 is the program itself, so the switch is argument 1 and is matched without
        ' regard to case. /t also needs a target in argument 2, and with only two arguments an
        ' error box is shown instead.
        If System.Environment.GetCommandLineArgs().Count > 1 AndAlso String.Compare(System.Environment.GetCommandLineArgs()(1), "/t", True) = 0 Then
            If System.Environment.GetCommandLineArgs().Count = 2 Then
                MsgBox(Localizer.Localize("日時を変更したいファイル名またはフォルダ名を指定して下さい。", _
                              "Please specify the file or folder name to change timestamp."), _
                       MsgBoxStyle.Critical, _
                       Localizer.Localize("ファイルのタイムスタンプ変更", "Change Timestamp"))
            Else
                Dim dlg As New ChangeTimeStamp
                dlg.setTargetName(System.Environment.GetCommandLineArgs()(2))
                dlg.ShowDialog()
                dlg.Dispose()
            End If
            ' Each action-only switch closes the startup form before any main window is created.
            Me.Close()
            Exit Sub

        ElseIf System.Environment.GetCommandLineArgs().Count > 1 AndAlso String.Compare(System.Environment.GetCommandLineArgs()(1), "/s", True) = 0 Then
            ' The handler is called directly with no sender or event data, so the action runs
            ' without the main window being shown.
            FormMainWindow.ButtonShutdown_Click(Nothing, Nothing)
            Me.Close()
            Exit Sub

        ElseIf System.Environment.GetCommandLineArgs().Count > 1 AndAlso String.Compare(System.Environment.GetCommandLineArgs()(1), "/r", True) = 0 Then
            FormMainWindow.ButtonReboot_Click(Nothing, Nothing)
            Me.Close()
            Exit Sub

        ElseIf System.Environment.GetCommandLineArgs().Count > 1 AndAlso String.Compare(System.Environment.GetCommandLineArgs()(1), "/l", True) = 0 Then
            FormMainWindow.ButtonLogoff_Click(Nothing, Nothing)
            Me.Close()
            Exit Sub

        ElseIf System.Environment.GetCommandLineArgs().Count > 1 AndAlso String.Compare(System.Environment.GetCommandLineArgs()(1), "/f", True) = 0 Then
            FormMainWindow.ButtonForceReboot_Click(Nothing, Nothing)
            Me.Close()
            Exit Sub

        ElseIf System.Environment.GetCommandLineArgs().Count > 1 AndAlso String.Compare(System.Environment.GetCommandLineArgs()(1), "/u", True) = 0 Then
            ' The command line after the program and "/u" is handed on as it was given, quotes
            ' included. Shell does not wait for the command to finish.
            Shell(System.Text.RegularExpressions.Regex.Replace(System.Environment.CommandLine, "^\s*(""[^""]*""|[^\s""])+\s+\S+\s*", ""), AppWinStyle.NormalFocus, False)
            ' For example, "app.exe" /u notepad "a b.txt" passes notepad "a b.txt" to Shell,
            ' because the pattern removes the first token (quoted or bare) and the switch after
            ' it.
            Me.Close()
            Exit Sub

        ElseIf System.Environment.GetCommandLineArgs().Count > 1 AndAlso String.Compare(System.Environment.GetCommandLineArgs()(1), "/ALRUN", True) = 0 Then
            ' The tab switches map in order: /ALRUN to 0, /ALONCE to 1, /KORUN to 2, /KOONCE to 3,
            ' /OTHER to 4 and /ABOUT to 5.
            sno = 0
        ElseIf System.Environment.GetCommandLineArgs().Count > 1 AndAlso String.Compare(System.Environment.GetCommandLineArgs()(1), "/ALONCE", True) = 0 Then
            sno = 1
        ElseIf System.Environment.GetCommandLineArgs().Count > 1 AndAlso String.Compare(System.Environment.GetCommandLineArgs()(1), "/KORUN", True) = 0 Then
            sno = 2
        ElseIf System.Environment.GetCommandLineArgs().Count > 1 AndAlso String.Compare(System.Environment.GetCommandLineArgs()(1), "/KOONCE", True) = 0 Then
            sno = 3
        ElseIf System.Environment.GetCommandLineArgs().Count > 1 AndAlso String.Compare(System.Environment.GetCommandLineArgs()(1), "/OTHER", True) = 0 Then
            sno = 4
        ElseIf System.Environment.GetCommandLineArgs().Count > 1 AndAlso String.Compare(System.Environment.GetCommandLineArgs()(1), "/ABOUT", True) = 0 Then
            sno = 5
        End If

        ' ShowDialog blocks until the main window closes, and only then is the startup form
        ' closed.
        Dim w As New FormMainWindow
        w.TabControl1.SelectedIndex = sno
        w.ShowDialog()
        Me.Close()

    End Sub

    ''' <summary>
    ''' Enables SeShutdownPrivilege in this process's token, but only on NT-based Windows. On any
    ''' other platform it does nothing.
    ''' </summary>
    Public Shared Sub AdjustToken()
        '現在のプロセスのアクセストークンを取得する
        If System.Environment.OSVersion.Platform = PlatformID.Win32NT Then
            ' GetCurrentProcess returns a pseudo-handle that needs no closing, so only the token
            ' handle is closed below.
            Dim hProcess As IntPtr = FormStartUp.GetCurrentProcess()
            Dim hToken As IntPtr = Nothing
            FormStartUp.OpenProcessToken(hProcess, &H28, hToken)

            Dim tkp As New FormStartUp.TOKEN_PRIVILEGES
            ' The structure holds one privilege entry, and Attributes 2 marks that privilege as
            ' enabled when it is passed to AdjustTokenPrivileges.
            tkp.PrivilegeCount = 1
            tkp.Attributes = &H2

            ' The lookup fills tkp.Luid with the local identifier for the privilege name. Because
            ' lpSystemName is Nothing, the local system is used.
            FormStartUp.LookupPrivilegeValue(Nothing, "SeShutdownPrivilege", tkp.Luid)
            ' A zero buffer length with null PreviousState and ReturnLength means the previous
            ' privilege state is not returned.
            FormStartUp.AdjustTokenPrivileges(hToken, False, tkp, 0, IntPtr.Zero, IntPtr.Zero)
            FormStartUp.CloseHandle(hToken)
        End If
    End Sub

    ''' <summary>
    ''' uFlags is typed by the ExitWindows enumeration that FormMainWindow declares.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("user32.dll", SetLastError:=True)> _
    Public Shared Function ExitWindowsEx(ByVal uFlags As FormMainWindow.ExitWindows, _
        ByVal dwReason As Integer) As Boolean
    End Function
    <System.Runtime.InteropServices.DllImport("kernel32.dll", SetLastError:=True)> _
    Private Shared Function GetCurrentProcess() As System.IntPtr
    End Function
    <System.Runtime.InteropServices.DllImport("advapi32.dll", SetLastError:=True)> _
    Private Shared Function OpenProcessToken( _
        ByVal ProcessHandle As System.IntPtr, _
        ByVal DesiredAccess As Integer, _
        ByRef TokenHandle As System.IntPtr) As Boolean
    End Function
    <System.Runtime.InteropServices.DllImport("kernel32.dll", SetLastError:=True)> _
    Private Shared Function CloseHandle(ByVal hHandle As System.IntPtr) As Boolean
    End Function
    <System.Runtime.InteropServices.DllImport("advapi32.dll", CharSet:=System.Runtime.InteropServices.CharSet.Auto, SetLastError:=True)> _
    Private Shared Function LookupPrivilegeValue( _
        ByVal lpSystemName As String, _
        ByVal lpName As String, _
        ByRef lpLuid As Long) As Boolean
    End Function
    <System.Runtime.InteropServices.DllImport("advapi32.dll", SetLastError:=True)> _
    Private Shared Function AdjustTokenPrivileges( _
        ByVal TokenHandle As System.IntPtr, _
        ByVal DisableAllPrivileges As Boolean, _
        ByRef NewState As FormStartUp.TOKEN_PRIVILEGES, _
        ByVal BufferLength As Integer, _
        ByVal PreviousState As System.IntPtr, _
        ByVal ReturnLength As System.IntPtr) As Boolean
    End Function

    ''' <summary>
    ''' Pack 1 puts Luid at offset 4, right after the 4-byte count, and Attributes at offset 12, as
    ''' the native structure lays them out. Default packing would align the 8-byte Long to offset 8.
    ''' </summary>
    <System.Runtime.InteropServices.StructLayout(System.Runtime.InteropServices.LayoutKind.Sequential, Pack:=1)> _
    Private Structure TOKEN_PRIVILEGES
        Public PrivilegeCount As Integer
        Public Luid As Long
        Public Attributes As Integer
    End Structure
End Class
