<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ChangeTimeStamp
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ChangeTimeStamp))
        Me.dtpCreateFileTime = New System.Windows.Forms.DateTimePicker()
        Me.TextBoxFileNames = New System.Windows.Forms.TextBox()
        Me.LabelExplain = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.nudCreateFileTime = New System.Windows.Forms.NumericUpDown()
        Me.dtpTimeStamp = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.nudTimeStamp = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.ButtonOK = New System.Windows.Forms.Button()
        Me.CheckBoxChangeTimeFiles = New System.Windows.Forms.CheckBox()
        Me.CheckBoxChangeTimeFolders = New System.Windows.Forms.CheckBox()
        CType(Me.nudCreateFileTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudTimeStamp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dtpCreateFileTime
        '
        resources.ApplyResources(Me.dtpCreateFileTime, "dtpCreateFileTime")
        Me.dtpCreateFileTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpCreateFileTime.Name = "dtpCreateFileTime"
        '
        'TextBoxFileNames
        '
        resources.ApplyResources(Me.TextBoxFileNames, "TextBoxFileNames")
        Me.TextBoxFileNames.Name = "TextBoxFileNames"
        Me.TextBoxFileNames.ReadOnly = True
        '
        'LabelExplain
        '
        resources.ApplyResources(Me.LabelExplain, "LabelExplain")
        Me.LabelExplain.Name = "LabelExplain"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'nudCreateFileTime
        '
        resources.ApplyResources(Me.nudCreateFileTime, "nudCreateFileTime")
        Me.nudCreateFileTime.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.nudCreateFileTime.Name = "nudCreateFileTime"
        '
        'dtpTimeStamp
        '
        resources.ApplyResources(Me.dtpTimeStamp, "dtpTimeStamp")
        Me.dtpTimeStamp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTimeStamp.Name = "dtpTimeStamp"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'nudTimeStamp
        '
        resources.ApplyResources(Me.nudTimeStamp, "nudTimeStamp")
        Me.nudTimeStamp.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.nudTimeStamp.Name = "nudTimeStamp"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Name = "Label6"
        '
        'ButtonCancel
        '
        resources.ApplyResources(Me.ButtonCancel, "ButtonCancel")
        Me.ButtonCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'ButtonOK
        '
        resources.ApplyResources(Me.ButtonOK, "ButtonOK")
        Me.ButtonOK.Name = "ButtonOK"
        Me.ButtonOK.UseVisualStyleBackColor = True
        '
        'CheckBoxChangeTimeFiles
        '
        resources.ApplyResources(Me.CheckBoxChangeTimeFiles, "CheckBoxChangeTimeFiles")
        Me.CheckBoxChangeTimeFiles.Name = "CheckBoxChangeTimeFiles"
        Me.CheckBoxChangeTimeFiles.UseVisualStyleBackColor = True
        '
        'CheckBoxChangeTimeFolders
        '
        resources.ApplyResources(Me.CheckBoxChangeTimeFolders, "CheckBoxChangeTimeFolders")
        Me.CheckBoxChangeTimeFolders.Name = "CheckBoxChangeTimeFolders"
        Me.CheckBoxChangeTimeFolders.UseVisualStyleBackColor = True
        '
        'ChangeTimeStamp
        '
        Me.AcceptButton = Me.ButtonOK
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButtonCancel
        Me.Controls.Add(Me.CheckBoxChangeTimeFolders)
        Me.Controls.Add(Me.CheckBoxChangeTimeFiles)
        Me.Controls.Add(Me.ButtonOK)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.nudTimeStamp)
        Me.Controls.Add(Me.nudCreateFileTime)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.LabelExplain)
        Me.Controls.Add(Me.TextBoxFileNames)
        Me.Controls.Add(Me.dtpTimeStamp)
        Me.Controls.Add(Me.dtpCreateFileTime)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ChangeTimeStamp"
        Me.ShowIcon = False
        CType(Me.nudCreateFileTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudTimeStamp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dtpCreateFileTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents TextBoxFileNames As System.Windows.Forms.TextBox
    Friend WithEvents LabelExplain As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents nudCreateFileTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents dtpTimeStamp As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents nudTimeStamp As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents ButtonOK As System.Windows.Forms.Button
    Friend WithEvents CheckBoxChangeTimeFiles As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxChangeTimeFolders As System.Windows.Forms.CheckBox
End Class
