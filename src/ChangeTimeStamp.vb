' Lets the user view and set the creation and last-write times of one file or folder, and
' optionally give every file or subfolder below a folder the same times. setTargetName must be
' called before the form loads. Load reads the current times, splits each into whole seconds for a
' date picker and milliseconds for a numeric box, and records in bTypeDir whether the target is a
' folder. ButtonOK_Click joins those values again and writes them, walking the tree through the
' recursive GetAllBelow when the checkboxes ask. bStopClose carries a failure to FormClosing,
' which then keeps the dialog open.
Imports System.IO

Public Class ChangeTimeStamp

    ''' <summary>
    ''' Stays Nothing until setTargetName is called; Load closes the form at once if it is still
    ''' Nothing.
    ''' </summary>
    Dim strTargetName As String = Nothing
    ''' <summary>
    ''' Set by Load and read by ButtonOK_Click to choose between the File and Directory time
    ''' setters.
    ''' </summary>
    Dim bTypeDir As Boolean = False
    ''' <summary>
    ''' Declared without a type, so it is an Object holding a Boolean; True marks a failed change.
    ''' </summary>
    Dim bStopClose = False

    ''' <summary>
    ''' Must run before the form is shown, because the Load handler reads the name.
    ''' </summary>
    Public Sub setTargetName(ByVal strTargetName_ As String) 'ChangeTimeStamp起動時（strTargetNameの前段）
        strTargetName = strTargetName_
    End Sub

    Private Sub ChangeTimeStamp_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            If strTargetName Is Nothing Then
                MsgBox(Localizer.Localize("日時を変更したいファイル名またはフォルダ名を指定して下さい。", "Please specify the file or folder name to change timestamp."), MsgBoxStyle.Critical, Me.Text)
                Me.Close()
                Exit Sub
            End If
            TextBoxFileNames.Text = strTargetName

            Dim CreatedDateTime As DateTime
            Dim ModifiedDateTime As DateTime
            ' File.Exists is false for a folder path, so a folder falls through to the Directory
            ' branch.
            If IO.File.Exists(strTargetName) Then
                bTypeDir = False
                CreatedDateTime = File.GetCreationTime(strTargetName)
                ModifiedDateTime = File.GetLastWriteTime(strTargetName)
            ElseIf IO.Directory.Exists(strTargetName) Then
                bTypeDir = True
                CreatedDateTime = IO.Directory.GetCreationTime(strTargetName)
                ModifiedDateTime = IO.Directory.GetLastWriteTime(strTargetName)
                Me.Text = Localizer.Localize("フォルダのタイムスタンプ変更", "Change Timestamp")
                LabelExplain.Text = Localizer.Localize("フォルダの各日時を変更します。", "Change Timestamp of the specified folder.")

                ' The subtree options are enabled only for a folder, so for a file ButtonOK_Click
                ' never reads them.
                CheckBoxChangeTimeFiles.Enabled = True
                CheckBoxChangeTimeFolders.Enabled = True

            Else
                MsgBox(Localizer.Localize("指定されたファイル名またはフォルダ名は存在しません - ", "The file or folder not found. - ") & strTargetName, MsgBoxStyle.Critical, Me.Text)
                Me.Close()
                Exit Sub
            End If

            ' Subtracting Ticks Mod TicksPerSecond drops the fraction of a second:
            ' 12:00:05.1234567 leaves 1,234,567 ticks, so the picker gets 12:00:05 and the box
            ' gets 123, and the last 0.4567 ms is lost.
            dtpCreateFileTime.Value = CreatedDateTime.AddTicks(-(CreatedDateTime.Ticks Mod TimeSpan.TicksPerSecond))
            nudCreateFileTime.Value = CreatedDateTime.Millisecond

            dtpTimeStamp.Value = ModifiedDateTime.AddTicks(-(ModifiedDateTime.Ticks Mod TimeSpan.TicksPerSecond))
            nudTimeStamp.Value = ModifiedDateTime.Millisecond

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Critical, Me.Text)
            Me.Close()
        End Try
    End Sub

    Private Sub ButtonCancel_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCancel.Click

        ' Cleared so that FormClosing lets this close through.
        bStopClose = False
        Me.Close()

    End Sub
    Private Sub ButtonOK_Click(sender As System.Object, e As System.EventArgs) Handles ButtonOK.Click

        Try
            ' Rebuilds each time from the picker's whole seconds plus the milliseconds box, the
            ' reverse of the split in Load.
            Dim CreatedDateTime As DateTime = dtpCreateFileTime.Value.AddMilliseconds(nudCreateFileTime.Value)
            Dim ModifiedDateTime As DateTime = dtpTimeStamp.Value.AddMilliseconds(nudTimeStamp.Value)

            If Not bTypeDir Then
                File.SetCreationTime(strTargetName, CreatedDateTime)
                File.SetLastWriteTime(strTargetName, ModifiedDateTime)
            Else
                ' An IOException on the folder itself is reported here and ends the handler, so no
                ' file or subfolder below is touched.
                Try
                    Directory.SetCreationTime(strTargetName, CreatedDateTime)
                    Directory.SetLastWriteTime(strTargetName, ModifiedDateTime)
                Catch ex As IOException
                    MsgBox(Localizer.Localize("現在、このフォルダの日時を変更することはできません。このフォルダを開いている／開いたことのあるエクスプローラやプログラムを、いったん閉じて下さい - ", "Cannot Change Timestamp - ") & strTargetName, MsgBoxStyle.Critical, Me.Text)
                    bStopClose = True
                    Exit Sub
                End Try

                If CheckBoxChangeTimeFiles.Checked Then
                    ' Per file, only UnauthorizedAccessException is reported and skipped. Any
                    ' other exception ends the loop, leaving later files unchanged and the dialog
                    ' open. A subfolder that cannot be read is reported by GetAllBelow.
                    For Each strTarget As String In GetAllBelow(strTargetName, True)
                        Try
                            File.SetCreationTime(strTarget, CreatedDateTime)
                            File.SetLastWriteTime(strTarget, ModifiedDateTime)
                        Catch ex As UnauthorizedAccessException
                            MsgBox(Localizer.Localize("アクセスできません - ", "Cannot Access - ") & strTarget, MsgBoxStyle.Critical, Me.Text)
                        End Try
                    Next
                End If
                If CheckBoxChangeTimeFolders.Checked Then
                    ' Each subfolder catches both exception types, so one locked or unreadable
                    ' folder does not stop the rest.
                    For Each strTarget As String In GetAllBelow(strTargetName, False)
                        Try
                            Directory.SetCreationTime(strTarget, CreatedDateTime)
                            Directory.SetLastWriteTime(strTarget, ModifiedDateTime)
                        Catch ex As IOException
                            MsgBox(Localizer.Localize("現在、このフォルダの日時を変更することはできません。このフォルダを開いている／開いたことのあるエクスプローラやプログラムを、いったん閉じて下さい - ", "Cannot Change Timestamp - ") & strTarget, MsgBoxStyle.Critical, Me.Text)
                        Catch ex As UnauthorizedAccessException
                            MsgBox(Localizer.Localize("アクセスできません - ", "Cannot Access - ") & strTarget, MsgBoxStyle.Critical, Me.Text)
                        End Try
                    Next
                End If
            End If

            ' Reached only when every step above completed or was skipped through its own handler.
            bStopClose = False
            Me.Close()
        Catch ex As IO.FileNotFoundException
            MsgBox(Localizer.Localize("日時を変更しようとしたファイルまたはディレクトリが見つかりません - ", "The file or folder not found. -") & strTargetName, MsgBoxStyle.Critical, Me.Text)
            bStopClose = True
        Catch ex As ArgumentOutOfRangeException
            MsgBox(Localizer.Localize("指定された日時が、設定可能範囲を超えています - ", "Out of range - Date/Time - ") & strTargetName, MsgBoxStyle.Critical, Me.Text)
            bStopClose = True
        Catch ex As UnauthorizedAccessException
            MsgBox(Localizer.Localize("アクセスできません - ", "Cannot Access - ") & strTargetName, MsgBoxStyle.Critical, Me.Text)
            bStopClose = True
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Critical, Me.Text)
            bStopClose = True
        End Try

    End Sub

    ''' <summary>
    ''' Every file (bFiles) or every subfolder below strDir, as SearchOption.AllDirectories lists
    ''' them, except that a subfolder that cannot be read is reported and passed over.
    ''' </summary>
    Private Function GetAllBelow(strDir As String, bFiles As Boolean) As List(Of String)
        Dim list As New List(Of String)
        Try
            ' Items of this folder are added before those of its subfolders, so parents come
            ' before children.
            list.AddRange(If(bFiles, Directory.GetFiles(strDir), Directory.GetDirectories(strDir)))
            ' If this listing fails, the items already added for this level are kept and returned.
            For Each strSub As String In Directory.GetDirectories(strDir)
                list.AddRange(GetAllBelow(strSub, bFiles))
            Next
        Catch ex As UnauthorizedAccessException When strDir <> strTargetName
            MsgBox(Localizer.Localize("アクセスできません - ", "Cannot Access - ") & strDir, MsgBoxStyle.Critical, Me.Text)
        End Try
        ' May be empty when the folder holds nothing of the requested kind.
        Return list
    End Function

    ''' <summary>
    ''' Cancel and a successful OK clear bStopClose before calling Me.Close, so those closes always
    ''' go through.
    ''' </summary>
    Private Sub ChangeTimeStamp_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Cancelling while bStopClose is True keeps the dialog open after a failed change so the
        ' user can adjust the dates and retry. Only a close that has no reason, as a dialog result
        ' gives, is held back: the close box and a system shutdown still close the dialog.
        e.Cancel = bStopClose AndAlso e.CloseReason = CloseReason.None
    End Sub

End Class
