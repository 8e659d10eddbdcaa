Imports System.IO
Imports System.Runtime.InteropServices

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Answers the modal windows that a test opens (MsgBox, ShowDialog), one step at a time: each step
''' waits until a form it matches is open, then acts on it. A WinForms timer ticks inside the modal
''' loop.
''' </summary>
Friend Class Modal
    Implements IDisposable

    ''' <summary>One expected modal window: which form it is, and what to do with it.</summary>
    Friend Class Stage
        Public Match As Func(Of Form, Boolean)
        Public Act As Action(Of Form)
    End Class

    ''' <summary>The texts of the message boxes answered since the last Modal was made.</summary>
    Public Shared ReadOnly Messages As New List(Of String)
    Private ReadOnly steps As New Queue(Of Stage)
    Private WithEvents Ticker As New Timer With {.Interval = 50}
    ''' <summary>What a step threw; its window is closed and the test fails at Dispose.</summary>
    Private failure As Exception

    Public Sub New(ParamArray stages() As Stage)
        Messages.Clear()
        For Each s In stages
            steps.Enqueue(s)
        Next
        Ticker.Start()
    End Sub

    ''' <summary>Answers the next message box with the given button.</summary>
    Public Shared Function Answer(result As DialogResult) As Stage
        Return New Stage With {
            .Match = Function(f) f.GetType.Name = "MessageBoxForm",
            .Act = Sub(f)
                       Messages.Add(CStr(f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                       f.DialogResult = result
                   End Sub}
    End Function

    ''' <summary>Acts on the next visible form of type T.</summary>
    Public Shared Function Dialog(Of T As Form)(act As Action(Of T)) As Stage
        Return New Stage With {.Match = Function(f) TypeOf f Is T AndAlso f.Visible, .Act = Sub(f) act(DirectCast(f, T))}
    End Function

    ''' <summary>Fills the add/edit dialog and presses OK.</summary>
    Public Shared Function Item(name As String, cmdline As String) As Stage
        Return Dialog(Of AddEditDialog)(Sub(d)
                                            d.TextBoxName.Text = name
                                            d.TextBoxCmdLine.Text = cmdline
                                            d.ButtonOK.PerformClick()
                                        End Sub)
    End Function

    ' A step acts after the tick, so that a modal window it opens is answered by the next step
    ' from within that window's loop (a timer does not tick inside its own handler).
    Private Sub Ticker_Tick(sender As Object, e As EventArgs) Handles Ticker.Tick
        If steps.Count = 0 Then
            ' A message box that no step expects fails the test, and is closed so as not to hang it.
            For Each f In Application.OpenForms.Cast(Of Form).Where(Function(o) o.GetType.Name = "MessageBoxForm" AndAlso o.Visible AndAlso o.DialogResult = DialogResult.None).ToList
                failure = If(failure, New Exception("unexpected message box"))
                f.Close()
            Next
            Return
        End If
        For Each f As Form In Application.OpenForms.Cast(Of Form).Reverse.ToList
            If steps.Peek().Match(f) Then
                Dim act = steps.Dequeue().Act
                f.BeginInvoke(New Action(Sub()
                                             Try
                                                 act(f)
                                             Catch ex As Exception
                                                 failure = If(failure, ex)
                                                 f.Close()
                                             End Try
                                         End Sub))
                Return
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Ticker.Dispose()
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
        Assert.True(steps.Count = 0, "a modal window that the test expected did not open")
    End Sub
End Class

Friend Module Host
    ''' <summary>ZensaVan.exe, copied beside the tests with libuser32.so and the satellites.</summary>
    Public ReadOnly Exe As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ZensaVan.exe")

    ''' <summary>The repository's stubs folder (the stand-ins and the Windows defaults script).</summary>
    Public Function StubsDir() As String
        Dim d As New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        Do Until Directory.Exists(Path.Combine(d.FullName, "stubs"))
            d = d.Parent
        Loop
        Return Path.Combine(d.FullName, "stubs")
    End Function

    ''' <summary>
    ''' As the README's start command does, lays out what Windows always has: the Run and RunOnce
    ''' keys and the Desktop folder (stubs/windows-defaults.sh).
    ''' </summary>
    Public Sub LayOutWindowsDefaults()
        Process.Start(New ProcessStartInfo("sh", """" & Path.Combine(StubsDir(), "windows-defaults.sh") & """") With {.UseShellExecute = False}).WaitForExit()
    End Sub

    ''' <summary>
    ''' Runs ZensaVan.exe under mono in English with the stubs on PATH, presses the given keys
    ''' (xdotool), each in the newest visible ZensaVan window, and returns what it and the
    ''' stand-ins wrote on standard error once it has exited.
    ''' </summary>
    Public Function RunExe(args As String, ParamArray keys() As String) As String
        Dim psi As New ProcessStartInfo("mono", """" & Exe & """ " & args) With {
            .UseShellExecute = False, .RedirectStandardError = True}
        psi.EnvironmentVariables("PATH") = StubsDir() & ":" & Environment.GetEnvironmentVariable("PATH")
        psi.EnvironmentVariables("MELDETRA_LANG") = "EN"
        LayOutWindowsDefaults()
        Using p = Process.Start(psi)
            Dim err = p.StandardError.ReadToEndAsync()
            For Each k In keys
                Threading.Thread.Sleep(1500)
                Xdotool("windowfocus " & Xdotool("search --sync --onlyvisible --name ZensaVan").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Last)
                Threading.Thread.Sleep(300)
                Xdotool("key " & k)
            Next
            If Not p.WaitForExit(30000) Then
                p.Kill()
                Assert.True(False, "ZensaVan.exe did not exit: " & err.Result)
            End If
            Return err.Result
        End Using
    End Function

    Private Function Xdotool(args As String) As String
        Using x = Process.Start(New ProcessStartInfo("xdotool", args) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim out = x.StandardOutput.ReadToEndAsync()
            If Not x.WaitForExit(20000) Then x.Kill()
            Return out.Result
        End Using
    End Function

    ''' <summary>
    ''' Right-clicks a point of the control through the X server (xdotool), as a user does, and
    ''' pumps messages until its context menu is open.
    ''' </summary>
    Public Sub RightClick(c As Control, at As Drawing.Point)
        Dim opened = False
        Dim onOpened As EventHandler = Sub() opened = True
        AddHandler c.ContextMenuStrip.Opened, onOpened
        Application.DoEvents()
        Dim p = c.PointToScreen(at)
        Using x = Process.Start(New ProcessStartInfo("xdotool", $"mousemove {p.X} {p.Y} click 3") With {.UseShellExecute = False})
            Dim deadline = Now.AddSeconds(10)
            Do Until opened OrElse Now > deadline
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            Loop
        End Using
        RemoveHandler c.ContextMenuStrip.Opened, onOpened
        Assert.True(opened, "the context menu did not open")
    End Sub

    ''' <summary>Opens a fresh registry key, with no values, and returns it writable.</summary>
    Public Function FreshKey(hive As RegistryKey, name As String) As RegistryKey
        hive.DeleteSubKeyTree(name, False)
        Return hive.CreateSubKey(name)
    End Function
End Module

''' <summary>
''' Takes from this thread root's rights to read and search any folder (CAP_DAC_OVERRIDE and
''' CAP_DAC_READ_SEARCH), so that a folder of mode 000 cannot be read, as for any other user;
''' Dispose gives them back. Linux keeps these rights for each thread.
''' </summary>
Friend Class WithoutReadRights
    Implements IDisposable

    <StructLayout(LayoutKind.Sequential)> Private Structure CapHeader
        Public Version As UInteger
        Public Pid As Integer
    End Structure

    <StructLayout(LayoutKind.Sequential)> Private Structure CapData
        Public Effective, Permitted, Inheritable As UInteger
    End Structure

    <DllImport("libc")> Private Shared Function capget(ByRef header As CapHeader, <Out> data() As CapData) As Integer
    End Function

    <DllImport("libc")> Private Shared Function capset(ByRef header As CapHeader, data() As CapData) As Integer
    End Function

    ' _LINUX_CAPABILITY_VERSION_3, with two data words; pid 0 is the calling thread.
    Private header As New CapHeader With {.Version = &H20080522UI}
    Private ReadOnly saved(1) As CapData

    Public Sub New()
        Assert.Equal(0, capget(header, saved))
        Dim lowered = DirectCast(saved.Clone, CapData())
        ' Bits 1 and 2: CAP_DAC_OVERRIDE and CAP_DAC_READ_SEARCH.
        lowered(0).Effective = lowered(0).Effective And Not 6UI
        Assert.Equal(0, capset(header, lowered))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        capset(header, saved)
    End Sub
End Class
