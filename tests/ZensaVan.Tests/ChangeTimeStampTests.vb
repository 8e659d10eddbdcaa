Imports System.Globalization
Imports System.IO
Imports System.Threading
Imports ZensaVan.Tests.Modal

''' <summary>
''' The timestamp dialog as FormStartUp opens it for "/t PATH". Linux keeps no settable creation
''' time: Mono writes the one it is given as the access time, which is read back here.
''' </summary>
Public Class ChangeTimeStampTests
    Implements IDisposable

    ''' <summary>
    ''' Each test instance gets its own uniquely named temp folder, so tests never see each other's
    ''' files, and Dispose deletes the whole tree.
    ''' </summary>
    Private ReadOnly root As String = Path.Combine(Path.GetTempPath(), "zensavan-t-" & Guid.NewGuid.ToString("N"))
    ''' <summary>
    ''' Both times carry nonzero milliseconds (789 and 123), so a test can tell whether the dialog
    ''' keeps the milliseconds entered apart from the picker's whole seconds.
    ''' </summary>
    Private Shared ReadOnly Created As New DateTime(2001, 2, 3, 4, 5, 6, 789)
    Private Shared ReadOnly Modified As New DateTime(2002, 3, 4, 5, 6, 7, 123)

    ''' <summary>
    ''' Runs before each test: English strings, so the message texts match the assertions, and a
    ''' tree of one file plus a subfolder with one file for the folder tests to walk.
    ''' </summary>
    Public Sub New()
        Localizer.modeJP = False
        Thread.CurrentThread.CurrentUICulture = New CultureInfo("en")
        Directory.CreateDirectory(Path.Combine(root, "sub"))
        File.WriteAllText(Path.Combine(root, "file.txt"), "x")
        File.WriteAllText(Path.Combine(root, "sub", "inner.txt"), "x")
    End Sub

    ''' <summary>
    ''' ShowDialog opens the modal loop in which the Modal timer ticks, so the stages act on the
    ''' dialog and on any message boxes it opens, in order. Disposing Modal rethrows a failed stage
    ''' and checks that every stage ran.
    ''' </summary>
    Private Shared Sub Run(target As String, ParamArray stages() As Stage)
        Using m As New Modal(stages), dlg As New ChangeTimeStamp
            dlg.setTargetName(target)
            dlg.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' The pickers hold whole seconds and the number boxes hold milliseconds. For example, the
    ''' create picker gets Created minus 789 ms and its box gets 789, so the dialog must add them to
    ''' get back exactly Created. With both set True, the two checkboxes make the change reach
    ''' everything below a folder.
    ''' </summary>
    Private Shared Function Enter(Optional both As Boolean = False) As Stage
        Return Dialog(Of ChangeTimeStamp)(Sub(d)
                                              d.dtpCreateFileTime.Value = Created.AddMilliseconds(-789)
                                              d.nudCreateFileTime.Value = 789
                                              d.dtpTimeStamp.Value = Modified.AddMilliseconds(-123)
                                              d.nudTimeStamp.Value = 123
                                              d.CheckBoxChangeTimeFiles.Checked = both
                                              d.CheckBoxChangeTimeFolders.Checked = both
                                              d.ButtonOK.PerformClick()
                                          End Sub)
    End Function

    <Fact>
    Public Sub FileTimesAreTheShownSecondPlusTheEnteredMilliseconds()
        Dim target = Path.Combine(root, "file.txt")
        ' A time below the millisecond, as file systems keep them: the dialog shows 05:06:07 and 123.
        File.SetLastWriteTime(target, Modified.AddTicks(4567))
        ' The first assertion shows how the dialog splits the stored time: the 4567 ticks below a
        ' millisecond are dropped, the picker shows the whole second and the box shows 123. For a
        ' file target the files checkbox is disabled.
        Run(target, Dialog(Of ChangeTimeStamp)(Sub(d)
                                                   Assert.Equal({Modified.AddMilliseconds(-123), CObj(123D)}, {d.dtpTimeStamp.Value, d.nudTimeStamp.Value})
                                                   Assert.False(d.CheckBoxChangeTimeFiles.Enabled)
                                                   d.dtpCreateFileTime.Value = Created.AddMilliseconds(-789)
                                                   d.nudCreateFileTime.Value = 789
                                                   d.nudTimeStamp.Value = 250
                                                   d.ButtonOK.PerformClick()
                                               End Sub))
        ' The shown second (Modified minus 123 ms) plus the entered 250 ms gives Modified plus 127
        ' ms, so the old milliseconds are replaced, not kept.
        Assert.Equal(Modified.AddMilliseconds(127), File.GetLastWriteTime(target))
        Assert.Equal(Created, File.GetLastAccessTime(target))
    End Sub

    <Fact>
    Public Sub FolderTimesAreSetAndWithTheCheckboxesEverythingBelow()
        Dim below = {Path.Combine(root, "file.txt"), Path.Combine(root, "sub"), Path.Combine(root, "sub", "inner.txt")}
        ' Without the checkboxes only the folder's own time changes, and no item below it gets
        ' Modified.
        Run(root, Enter())
        Assert.Equal(Modified, Directory.GetLastWriteTime(root))
        Assert.All(below, Sub(p) Assert.NotEqual(Modified, File.GetLastWriteTime(p)))
        ' A second run on the same tree with both checkboxes set must reach every file and
        ' subfolder.
        Run(root, Enter(both:=True))
        Assert.All(below, Sub(p) Assert.Equal({Created, Modified}, {File.GetLastAccessTime(p), File.GetLastWriteTime(p)}))
    End Sub

    <Fact>
    Public Sub AnUnreadableSubfolderIsReportedAndEverythingElseBelowIsChanged()
        Dim locked = Path.Combine(root, "locked")
        Directory.CreateDirectory(locked)
        ' Mode 000 alone does not stop root, so WithoutReadRights below removes the override
        ' rights for this thread while the dialog walks the tree.
        Process.Start("chmod", "000 """ & locked & """").WaitForExit()
        ' The dialog is shown modelessly and the Enter stage is called directly through Act. The
        ' two Answer stages take the two message boxes the walk raises for the locked folder.
        Using rights As New WithoutReadRights, m As New Modal(Answer(DialogResult.OK), Answer(DialogResult.OK)), dlg As New ChangeTimeStamp
            dlg.setTargetName(root)
            dlg.Show()
            Enter(both:=True).Act(dlg)
        End Using
        ' Both messages name the same locked folder, and the walk still changes every other item
        ' below root.
        Assert.Equal({"Cannot Access - " & locked, "Cannot Access - " & locked}, Modal.Messages)
        Assert.All({Path.Combine(root, "file.txt"), Path.Combine(root, "sub"), Path.Combine(root, "sub", "inner.txt")},
                   Sub(p) Assert.Equal(Modified, File.GetLastWriteTime(p)))
    End Sub

    <Fact>
    Public Sub MissingPathShowsTheErrorAndChangesNothing()
        Dim missing = Path.Combine(root, "missing")
        ' Only a single message box stage is given, and Modal's Dispose checks that it was used.
        Run(missing, Answer(DialogResult.OK))
        Assert.Equal("The file or folder not found. - " & missing, Modal.Messages.Single)
        Assert.False(File.Exists(missing) OrElse Directory.Exists(missing))
    End Sub

    ''' <summary>
    ''' Recursive delete, so the subfolder and its file go too.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(root, True)
    End Sub
End Class
