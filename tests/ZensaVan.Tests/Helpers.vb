Imports System.IO

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Answers the modal windows that a test opens (MsgBox, ShowDialog), one step at a time: each step
''' waits until a form it accepts is open, acts on it, and returns True. A WinForms timer ticks
''' inside the modal loop.
''' </summary>
Friend Class Modal
    Implements IDisposable

    Private ReadOnly steps As New Queue(Of Func(Of Form, Boolean))
    Private WithEvents Ticker As New Timer With {.Interval = 50}
    ''' <summary>The texts of the message boxes answered so far.</summary>
    Public ReadOnly Messages As New List(Of String)

    Public Sub New(ParamArray actions() As Func(Of Modal, Func(Of Form, Boolean)))
        For Each a In actions
            steps.Enqueue(a(Me))
        Next
        Ticker.Start()
    End Sub

    ''' <summary>Answers the next message box with the given button.</summary>
    Public Shared Function Answer(result As DialogResult) As Func(Of Modal, Func(Of Form, Boolean))
        Return Function(m) Function(f)
                                If f.GetType.Name <> "MessageBoxForm" Then Return False
                                m.Messages.Add(CStr(f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                                f.DialogResult = result
                                Return True
                            End Function
    End Function

    ''' <summary>Acts on the next open dialog of type T.</summary>
    Public Shared Function Dialog(Of T As Form)(act As Action(Of T)) As Func(Of Modal, Func(Of Form, Boolean))
        Return Function(m) Function(f)
                                If Not TypeOf f Is T OrElse Not f.Visible Then Return False
                                act(DirectCast(f, T))
                                Return True
                            End Function
    End Function

    ''' <summary>Fills the add/edit dialog and presses OK.</summary>
    Public Shared Function Item(name As String, cmdline As String) As Func(Of Modal, Func(Of Form, Boolean))
        Return Dialog(Of AddEditDialog)(Sub(d)
                                            d.TextBoxName.Text = name
                                            d.TextBoxCmdLine.Text = cmdline
                                            d.ButtonOK.PerformClick()
                                        End Sub)
    End Function

    Public ReadOnly Property Done As Boolean
        Get
            Return steps.Count = 0
        End Get
    End Property

    Private Sub Ticker_Tick(sender As Object, e As EventArgs) Handles Ticker.Tick
        If steps.Count = 0 Then Return
        For Each f As Form In Application.OpenForms.Cast(Of Form).Reverse.ToList
            If steps.Peek()(f) Then
                steps.Dequeue()
                Return
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Ticker.Dispose()
        Assert.True(Done, "a modal window that the test expected did not open")
    End Sub
End Class

Friend Module Host
    ''' <summary>ZensaVan.exe, copied beside the tests with libuser32.so and the satellites.</summary>
    Public ReadOnly Exe As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ZensaVan.exe")

    ''' <summary>The repository's stubs folder (Task Manager and System Configuration stand-ins).</summary>
    Public Function StubsDir() As String
        Dim d As New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        Do Until Directory.Exists(Path.Combine(d.FullName, "stubs"))
            d = d.Parent
        Loop
        Return Path.Combine(d.FullName, "stubs")
    End Function

    ''' <summary>
    ''' Runs ZensaVan.exe under mono with the stubs on PATH, presses the given keys (xdotool) in its
    ''' first visible window, and returns what it wrote on standard error once it has exited.
    ''' </summary>
    Public Function RunExe(args As String, ParamArray keys() As String) As String
        Dim psi As New ProcessStartInfo("mono", """" & Exe & """ " & args) With {
            .UseShellExecute = False, .RedirectStandardError = True}
        psi.EnvironmentVariables("PATH") = StubsDir() & ":" & Environment.GetEnvironmentVariable("PATH")
        psi.EnvironmentVariables("MELDETRA_LANG") = "EN"
        Using p = Process.Start(psi)
            Dim err = p.StandardError.ReadToEndAsync()
            For Each k In keys
                Xdotool("search --sync --onlyvisible --name ZensaVan windowfocus --sync key --delay 200 " & k)
            Next
            Assert.True(p.WaitForExit(30000), "ZensaVan.exe did not exit")
            Return err.Result
        End Using
    End Function

    Private Sub Xdotool(args As String)
        Threading.Thread.Sleep(1000)
        Using x = Process.Start(New ProcessStartInfo("xdotool", args) With {.UseShellExecute = False})
            x.WaitForExit(20000)
        End Using
    End Sub

    ''' <summary>Opens a fresh registry key, with no values, and returns it writable.</summary>
    Public Function FreshKey(hive As RegistryKey, name As String) As RegistryKey
        hive.DeleteSubKeyTree(name, False)
        Return hive.CreateSubKey(name)
    End Function
End Module
