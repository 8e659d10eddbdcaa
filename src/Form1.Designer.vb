<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage_AL_RUN = New System.Windows.Forms.TabPage()
        Me.ButtonDel_AL_RUN = New System.Windows.Forms.Button()
        Me.ListView_AL_RUN = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItemAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemDel = New System.Windows.Forms.ToolStripMenuItem()
        Me.ButtonEdit_AL_RUN = New System.Windows.Forms.Button()
        Me.ButtonAdd_AL_RUN = New System.Windows.Forms.Button()
        Me.TabPage_AL_ONCE = New System.Windows.Forms.TabPage()
        Me.ButtonDel_AL_ONCE = New System.Windows.Forms.Button()
        Me.ButtonEdit_AL_ONCE = New System.Windows.Forms.Button()
        Me.ButtonAdd_AL_ONCE = New System.Windows.Forms.Button()
        Me.ListView_AL_ONCE = New System.Windows.Forms.ListView()
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TabPage_KO_RUN = New System.Windows.Forms.TabPage()
        Me.ButtonDel_KO_RUN = New System.Windows.Forms.Button()
        Me.ButtonEdit_KO_RUN = New System.Windows.Forms.Button()
        Me.ButtonAdd_KO_RUN = New System.Windows.Forms.Button()
        Me.ListView_KO_RUN = New System.Windows.Forms.ListView()
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TabPage_KO_ONCE = New System.Windows.Forms.TabPage()
        Me.ButtonDel_KO_ONCE = New System.Windows.Forms.Button()
        Me.ButtonEdit_KO_ONCE = New System.Windows.Forms.Button()
        Me.ButtonAdd_KO_ONCE = New System.Windows.Forms.Button()
        Me.ListView_KO_ONCE = New System.Windows.Forms.ListView()
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TabPageOther = New System.Windows.Forms.TabPage()
        Me.TextBoxFolderCmdAdmin = New System.Windows.Forms.TextBox()
        Me.TextBoxFolderCmd = New System.Windows.Forms.TextBox()
        Me.LabelFolderCmdAdmin = New System.Windows.Forms.Label()
        Me.LabelFolderCmd = New System.Windows.Forms.Label()
        Me.ButtonForceRebootLink = New System.Windows.Forms.Button()
        Me.ButtonForceReboot = New System.Windows.Forms.Button()
        Me.ButtonRebootLink = New System.Windows.Forms.Button()
        Me.ButtonReboot = New System.Windows.Forms.Button()
        Me.ButtonLogoffLink = New System.Windows.Forms.Button()
        Me.ButtonLogoff = New System.Windows.Forms.Button()
        Me.ButtonShutdownLink = New System.Windows.Forms.Button()
        Me.ButtonShutdown = New System.Windows.Forms.Button()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CheckBoxFolderCmdAdmin = New System.Windows.Forms.CheckBox()
        Me.CheckBoxFolderCmd = New System.Windows.Forms.CheckBox()
        Me.TabPageAbout = New System.Windows.Forms.TabPage()
        Me.AboutBox1 = New System.Windows.Forms.TextBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ButtonHelp = New System.Windows.Forms.Button()
        Me.ButtonExit = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage_AL_RUN.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.TabPage_AL_ONCE.SuspendLayout()
        Me.TabPage_KO_RUN.SuspendLayout()
        Me.TabPage_KO_ONCE.SuspendLayout()
        Me.TabPageOther.SuspendLayout()
        Me.TabPageAbout.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.TabControl1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.ButtonHelp)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ButtonExit)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Button1)
        Me.SplitContainer1.Size = New System.Drawing.Size(712, 565)
        Me.SplitContainer1.SplitterDistance = 525
        Me.SplitContainer1.TabIndex = 0
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage_AL_RUN)
        Me.TabControl1.Controls.Add(Me.TabPage_AL_ONCE)
        Me.TabControl1.Controls.Add(Me.TabPage_KO_RUN)
        Me.TabControl1.Controls.Add(Me.TabPage_KO_ONCE)
        Me.TabControl1.Controls.Add(Me.TabPageOther)
        Me.TabControl1.Controls.Add(Me.TabPageAbout)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(712, 526)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage_AL_RUN
        '
        Me.TabPage_AL_RUN.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPage_AL_RUN.Controls.Add(Me.ButtonDel_AL_RUN)
        Me.TabPage_AL_RUN.Controls.Add(Me.ListView_AL_RUN)
        Me.TabPage_AL_RUN.Controls.Add(Me.ButtonEdit_AL_RUN)
        Me.TabPage_AL_RUN.Controls.Add(Me.ButtonAdd_AL_RUN)
        Me.TabPage_AL_RUN.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_AL_RUN.Name = "TabPage_AL_RUN"
        Me.TabPage_AL_RUN.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_AL_RUN.Size = New System.Drawing.Size(704, 500)
        Me.TabPage_AL_RUN.TabIndex = 0
        Me.TabPage_AL_RUN.Text = "[全]起動時に毎回実行"
        '
        'ButtonDel_AL_RUN
        '
        Me.ButtonDel_AL_RUN.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonDel_AL_RUN.Location = New System.Drawing.Point(165, 471)
        Me.ButtonDel_AL_RUN.Name = "ButtonDel_AL_RUN"
        Me.ButtonDel_AL_RUN.Size = New System.Drawing.Size(75, 23)
        Me.ButtonDel_AL_RUN.TabIndex = 3
        Me.ButtonDel_AL_RUN.Text = "削除(&D)"
        Me.ButtonDel_AL_RUN.UseVisualStyleBackColor = True
        '
        'ListView_AL_RUN
        '
        Me.ListView_AL_RUN.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_AL_RUN.BackColor = System.Drawing.SystemColors.Window
        Me.ListView_AL_RUN.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.ListView_AL_RUN.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView_AL_RUN.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListView_AL_RUN.HideSelection = False
        Me.ListView_AL_RUN.Location = New System.Drawing.Point(3, 3)
        Me.ListView_AL_RUN.MultiSelect = False
        Me.ListView_AL_RUN.Name = "ListView_AL_RUN"
        Me.ListView_AL_RUN.Size = New System.Drawing.Size(698, 462)
        Me.ListView_AL_RUN.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.ListView_AL_RUN.TabIndex = 0
        Me.ListView_AL_RUN.UseCompatibleStateImageBehavior = False
        Me.ListView_AL_RUN.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "任意の名称"
        Me.ColumnHeader1.Width = 154
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "コマンドライン"
        Me.ColumnHeader2.Width = 509
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItemAdd, Me.ToolStripMenuItemEdit, Me.ToolStripMenuItemDel})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(115, 70)
        '
        'ToolStripMenuItemAdd
        '
        Me.ToolStripMenuItemAdd.Name = "ToolStripMenuItemAdd"
        Me.ToolStripMenuItemAdd.Size = New System.Drawing.Size(114, 22)
        Me.ToolStripMenuItemAdd.Text = "追加(&A)"
        '
        'ToolStripMenuItemEdit
        '
        Me.ToolStripMenuItemEdit.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripMenuItemEdit.Name = "ToolStripMenuItemEdit"
        Me.ToolStripMenuItemEdit.Size = New System.Drawing.Size(114, 22)
        Me.ToolStripMenuItemEdit.Text = "編集(&E)"
        '
        'ToolStripMenuItemDel
        '
        Me.ToolStripMenuItemDel.Name = "ToolStripMenuItemDel"
        Me.ToolStripMenuItemDel.Size = New System.Drawing.Size(114, 22)
        Me.ToolStripMenuItemDel.Text = "削除(&D)"
        '
        'ButtonEdit_AL_RUN
        '
        Me.ButtonEdit_AL_RUN.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonEdit_AL_RUN.Location = New System.Drawing.Point(84, 471)
        Me.ButtonEdit_AL_RUN.Name = "ButtonEdit_AL_RUN"
        Me.ButtonEdit_AL_RUN.Size = New System.Drawing.Size(75, 23)
        Me.ButtonEdit_AL_RUN.TabIndex = 2
        Me.ButtonEdit_AL_RUN.Text = "変更(&E)"
        Me.ButtonEdit_AL_RUN.UseVisualStyleBackColor = True
        '
        'ButtonAdd_AL_RUN
        '
        Me.ButtonAdd_AL_RUN.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonAdd_AL_RUN.Location = New System.Drawing.Point(3, 471)
        Me.ButtonAdd_AL_RUN.Name = "ButtonAdd_AL_RUN"
        Me.ButtonAdd_AL_RUN.Size = New System.Drawing.Size(75, 23)
        Me.ButtonAdd_AL_RUN.TabIndex = 1
        Me.ButtonAdd_AL_RUN.Text = "追加(&A)"
        Me.ButtonAdd_AL_RUN.UseVisualStyleBackColor = True
        '
        'TabPage_AL_ONCE
        '
        Me.TabPage_AL_ONCE.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPage_AL_ONCE.Controls.Add(Me.ButtonDel_AL_ONCE)
        Me.TabPage_AL_ONCE.Controls.Add(Me.ButtonEdit_AL_ONCE)
        Me.TabPage_AL_ONCE.Controls.Add(Me.ButtonAdd_AL_ONCE)
        Me.TabPage_AL_ONCE.Controls.Add(Me.ListView_AL_ONCE)
        Me.TabPage_AL_ONCE.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_AL_ONCE.Name = "TabPage_AL_ONCE"
        Me.TabPage_AL_ONCE.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_AL_ONCE.Size = New System.Drawing.Size(704, 500)
        Me.TabPage_AL_ONCE.TabIndex = 1
        Me.TabPage_AL_ONCE.Text = "[全]起動時に1度だけ実行"
        '
        'ButtonDel_AL_ONCE
        '
        Me.ButtonDel_AL_ONCE.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonDel_AL_ONCE.Location = New System.Drawing.Point(165, 471)
        Me.ButtonDel_AL_ONCE.Name = "ButtonDel_AL_ONCE"
        Me.ButtonDel_AL_ONCE.Size = New System.Drawing.Size(75, 23)
        Me.ButtonDel_AL_ONCE.TabIndex = 5
        Me.ButtonDel_AL_ONCE.Text = "削除(&D)"
        Me.ButtonDel_AL_ONCE.UseVisualStyleBackColor = True
        '
        'ButtonEdit_AL_ONCE
        '
        Me.ButtonEdit_AL_ONCE.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonEdit_AL_ONCE.Location = New System.Drawing.Point(84, 471)
        Me.ButtonEdit_AL_ONCE.Name = "ButtonEdit_AL_ONCE"
        Me.ButtonEdit_AL_ONCE.Size = New System.Drawing.Size(75, 23)
        Me.ButtonEdit_AL_ONCE.TabIndex = 4
        Me.ButtonEdit_AL_ONCE.Text = "変更(&E)"
        Me.ButtonEdit_AL_ONCE.UseVisualStyleBackColor = True
        '
        'ButtonAdd_AL_ONCE
        '
        Me.ButtonAdd_AL_ONCE.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonAdd_AL_ONCE.Location = New System.Drawing.Point(3, 471)
        Me.ButtonAdd_AL_ONCE.Name = "ButtonAdd_AL_ONCE"
        Me.ButtonAdd_AL_ONCE.Size = New System.Drawing.Size(75, 23)
        Me.ButtonAdd_AL_ONCE.TabIndex = 3
        Me.ButtonAdd_AL_ONCE.Text = "追加(&A)"
        Me.ButtonAdd_AL_ONCE.UseVisualStyleBackColor = True
        '
        'ListView_AL_ONCE
        '
        Me.ListView_AL_ONCE.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_AL_ONCE.BackColor = System.Drawing.SystemColors.Window
        Me.ListView_AL_ONCE.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3, Me.ColumnHeader4})
        Me.ListView_AL_ONCE.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView_AL_ONCE.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListView_AL_ONCE.HideSelection = False
        Me.ListView_AL_ONCE.Location = New System.Drawing.Point(3, 3)
        Me.ListView_AL_ONCE.MultiSelect = False
        Me.ListView_AL_ONCE.Name = "ListView_AL_ONCE"
        Me.ListView_AL_ONCE.Size = New System.Drawing.Size(698, 462)
        Me.ListView_AL_ONCE.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.ListView_AL_ONCE.TabIndex = 1
        Me.ListView_AL_ONCE.UseCompatibleStateImageBehavior = False
        Me.ListView_AL_ONCE.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "任意の名称"
        Me.ColumnHeader3.Width = 154
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "コマンドライン"
        Me.ColumnHeader4.Width = 509
        '
        'TabPage_KO_RUN
        '
        Me.TabPage_KO_RUN.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPage_KO_RUN.Controls.Add(Me.ButtonDel_KO_RUN)
        Me.TabPage_KO_RUN.Controls.Add(Me.ButtonEdit_KO_RUN)
        Me.TabPage_KO_RUN.Controls.Add(Me.ButtonAdd_KO_RUN)
        Me.TabPage_KO_RUN.Controls.Add(Me.ListView_KO_RUN)
        Me.TabPage_KO_RUN.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_KO_RUN.Name = "TabPage_KO_RUN"
        Me.TabPage_KO_RUN.Size = New System.Drawing.Size(704, 500)
        Me.TabPage_KO_RUN.TabIndex = 2
        Me.TabPage_KO_RUN.Text = "[個]ログオン時に毎回実行"
        '
        'ButtonDel_KO_RUN
        '
        Me.ButtonDel_KO_RUN.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonDel_KO_RUN.Location = New System.Drawing.Point(162, 468)
        Me.ButtonDel_KO_RUN.Name = "ButtonDel_KO_RUN"
        Me.ButtonDel_KO_RUN.Size = New System.Drawing.Size(75, 23)
        Me.ButtonDel_KO_RUN.TabIndex = 8
        Me.ButtonDel_KO_RUN.Text = "削除(&D)"
        Me.ButtonDel_KO_RUN.UseVisualStyleBackColor = True
        '
        'ButtonEdit_KO_RUN
        '
        Me.ButtonEdit_KO_RUN.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonEdit_KO_RUN.Location = New System.Drawing.Point(81, 468)
        Me.ButtonEdit_KO_RUN.Name = "ButtonEdit_KO_RUN"
        Me.ButtonEdit_KO_RUN.Size = New System.Drawing.Size(75, 23)
        Me.ButtonEdit_KO_RUN.TabIndex = 7
        Me.ButtonEdit_KO_RUN.Text = "変更(&E)"
        Me.ButtonEdit_KO_RUN.UseVisualStyleBackColor = True
        '
        'ButtonAdd_KO_RUN
        '
        Me.ButtonAdd_KO_RUN.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonAdd_KO_RUN.Location = New System.Drawing.Point(0, 468)
        Me.ButtonAdd_KO_RUN.Name = "ButtonAdd_KO_RUN"
        Me.ButtonAdd_KO_RUN.Size = New System.Drawing.Size(75, 23)
        Me.ButtonAdd_KO_RUN.TabIndex = 6
        Me.ButtonAdd_KO_RUN.Text = "追加(&A)"
        Me.ButtonAdd_KO_RUN.UseVisualStyleBackColor = True
        '
        'ListView_KO_RUN
        '
        Me.ListView_KO_RUN.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_KO_RUN.BackColor = System.Drawing.SystemColors.Window
        Me.ListView_KO_RUN.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader5, Me.ColumnHeader6})
        Me.ListView_KO_RUN.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView_KO_RUN.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListView_KO_RUN.HideSelection = False
        Me.ListView_KO_RUN.Location = New System.Drawing.Point(0, 0)
        Me.ListView_KO_RUN.MultiSelect = False
        Me.ListView_KO_RUN.Name = "ListView_KO_RUN"
        Me.ListView_KO_RUN.Size = New System.Drawing.Size(704, 462)
        Me.ListView_KO_RUN.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.ListView_KO_RUN.TabIndex = 1
        Me.ListView_KO_RUN.UseCompatibleStateImageBehavior = False
        Me.ListView_KO_RUN.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "任意の名称"
        Me.ColumnHeader5.Width = 154
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "コマンドライン"
        Me.ColumnHeader6.Width = 509
        '
        'TabPage_KO_ONCE
        '
        Me.TabPage_KO_ONCE.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPage_KO_ONCE.Controls.Add(Me.ButtonDel_KO_ONCE)
        Me.TabPage_KO_ONCE.Controls.Add(Me.ButtonEdit_KO_ONCE)
        Me.TabPage_KO_ONCE.Controls.Add(Me.ButtonAdd_KO_ONCE)
        Me.TabPage_KO_ONCE.Controls.Add(Me.ListView_KO_ONCE)
        Me.TabPage_KO_ONCE.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_KO_ONCE.Name = "TabPage_KO_ONCE"
        Me.TabPage_KO_ONCE.Size = New System.Drawing.Size(704, 500)
        Me.TabPage_KO_ONCE.TabIndex = 3
        Me.TabPage_KO_ONCE.Text = "[個]ログオン時に1度だけ実行"
        '
        'ButtonDel_KO_ONCE
        '
        Me.ButtonDel_KO_ONCE.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonDel_KO_ONCE.Location = New System.Drawing.Point(161, 468)
        Me.ButtonDel_KO_ONCE.Name = "ButtonDel_KO_ONCE"
        Me.ButtonDel_KO_ONCE.Size = New System.Drawing.Size(75, 23)
        Me.ButtonDel_KO_ONCE.TabIndex = 8
        Me.ButtonDel_KO_ONCE.Text = "削除(&D)"
        Me.ButtonDel_KO_ONCE.UseVisualStyleBackColor = True
        '
        'ButtonEdit_KO_ONCE
        '
        Me.ButtonEdit_KO_ONCE.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonEdit_KO_ONCE.Location = New System.Drawing.Point(80, 468)
        Me.ButtonEdit_KO_ONCE.Name = "ButtonEdit_KO_ONCE"
        Me.ButtonEdit_KO_ONCE.Size = New System.Drawing.Size(75, 23)
        Me.ButtonEdit_KO_ONCE.TabIndex = 7
        Me.ButtonEdit_KO_ONCE.Text = "変更(&E)"
        Me.ButtonEdit_KO_ONCE.UseVisualStyleBackColor = True
        '
        'ButtonAdd_KO_ONCE
        '
        Me.ButtonAdd_KO_ONCE.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonAdd_KO_ONCE.Location = New System.Drawing.Point(-1, 468)
        Me.ButtonAdd_KO_ONCE.Name = "ButtonAdd_KO_ONCE"
        Me.ButtonAdd_KO_ONCE.Size = New System.Drawing.Size(75, 23)
        Me.ButtonAdd_KO_ONCE.TabIndex = 6
        Me.ButtonAdd_KO_ONCE.Text = "追加(&A)"
        Me.ButtonAdd_KO_ONCE.UseVisualStyleBackColor = True
        '
        'ListView_KO_ONCE
        '
        Me.ListView_KO_ONCE.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_KO_ONCE.BackColor = System.Drawing.SystemColors.Window
        Me.ListView_KO_ONCE.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader7, Me.ColumnHeader8})
        Me.ListView_KO_ONCE.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView_KO_ONCE.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListView_KO_ONCE.HideSelection = False
        Me.ListView_KO_ONCE.Location = New System.Drawing.Point(0, 0)
        Me.ListView_KO_ONCE.MultiSelect = False
        Me.ListView_KO_ONCE.Name = "ListView_KO_ONCE"
        Me.ListView_KO_ONCE.Size = New System.Drawing.Size(704, 462)
        Me.ListView_KO_ONCE.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.ListView_KO_ONCE.TabIndex = 1
        Me.ListView_KO_ONCE.UseCompatibleStateImageBehavior = False
        Me.ListView_KO_ONCE.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "任意の名称"
        Me.ColumnHeader7.Width = 154
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "コマンドライン"
        Me.ColumnHeader8.Width = 509
        '
        'TabPageOther
        '
        Me.TabPageOther.AutoScroll = True
        Me.TabPageOther.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPageOther.Controls.Add(Me.TextBoxFolderCmdAdmin)
        Me.TabPageOther.Controls.Add(Me.TextBoxFolderCmd)
        Me.TabPageOther.Controls.Add(Me.LabelFolderCmdAdmin)
        Me.TabPageOther.Controls.Add(Me.LabelFolderCmd)
        Me.TabPageOther.Controls.Add(Me.ButtonForceRebootLink)
        Me.TabPageOther.Controls.Add(Me.ButtonForceReboot)
        Me.TabPageOther.Controls.Add(Me.ButtonRebootLink)
        Me.TabPageOther.Controls.Add(Me.ButtonReboot)
        Me.TabPageOther.Controls.Add(Me.ButtonLogoffLink)
        Me.TabPageOther.Controls.Add(Me.ButtonLogoff)
        Me.TabPageOther.Controls.Add(Me.ButtonShutdownLink)
        Me.TabPageOther.Controls.Add(Me.ButtonShutdown)
        Me.TabPageOther.Controls.Add(Me.RadioButton5)
        Me.TabPageOther.Controls.Add(Me.RadioButton4)
        Me.TabPageOther.Controls.Add(Me.RadioButton3)
        Me.TabPageOther.Controls.Add(Me.RadioButton2)
        Me.TabPageOther.Controls.Add(Me.RadioButton1)
        Me.TabPageOther.Controls.Add(Me.Label4)
        Me.TabPageOther.Controls.Add(Me.CheckBoxFolderCmdAdmin)
        Me.TabPageOther.Controls.Add(Me.CheckBoxFolderCmd)
        Me.TabPageOther.Location = New System.Drawing.Point(4, 22)
        Me.TabPageOther.Name = "TabPageOther"
        Me.TabPageOther.Size = New System.Drawing.Size(704, 500)
        Me.TabPageOther.TabIndex = 4
        Me.TabPageOther.Text = "他の設定"
        '
        'TextBoxFolderCmdAdmin
        '
        Me.TextBoxFolderCmdAdmin.Enabled = False
        Me.TextBoxFolderCmdAdmin.Location = New System.Drawing.Point(132, 73)
        Me.TextBoxFolderCmdAdmin.Name = "TextBoxFolderCmdAdmin"
        Me.TextBoxFolderCmdAdmin.Size = New System.Drawing.Size(483, 19)
        Me.TextBoxFolderCmdAdmin.TabIndex = 5
        '
        'TextBoxFolderCmd
        '
        Me.TextBoxFolderCmd.Enabled = False
        Me.TextBoxFolderCmd.Location = New System.Drawing.Point(132, 34)
        Me.TextBoxFolderCmd.Name = "TextBoxFolderCmd"
        Me.TextBoxFolderCmd.Size = New System.Drawing.Size(483, 19)
        Me.TextBoxFolderCmd.TabIndex = 2
        '
        'LabelFolderCmdAdmin
        '
        Me.LabelFolderCmdAdmin.AutoSize = True
        Me.LabelFolderCmdAdmin.Enabled = False
        Me.LabelFolderCmdAdmin.Location = New System.Drawing.Point(41, 76)
        Me.LabelFolderCmdAdmin.Name = "LabelFolderCmdAdmin"
        Me.LabelFolderCmdAdmin.Size = New System.Drawing.Size(70, 12)
        Me.LabelFolderCmdAdmin.TabIndex = 4
        Me.LabelFolderCmdAdmin.Text = "メニュー名称："
        '
        'LabelFolderCmd
        '
        Me.LabelFolderCmd.AutoSize = True
        Me.LabelFolderCmd.Enabled = False
        Me.LabelFolderCmd.Location = New System.Drawing.Point(41, 37)
        Me.LabelFolderCmd.Name = "LabelFolderCmd"
        Me.LabelFolderCmd.Size = New System.Drawing.Size(70, 12)
        Me.LabelFolderCmd.TabIndex = 1
        Me.LabelFolderCmd.Text = "メニュー名称："
        '
        'ButtonForceRebootLink
        '
        Me.ButtonForceRebootLink.Location = New System.Drawing.Point(354, 366)
        Me.ButtonForceRebootLink.Name = "ButtonForceRebootLink"
        Me.ButtonForceRebootLink.Size = New System.Drawing.Size(326, 23)
        Me.ButtonForceRebootLink.TabIndex = 15
        Me.ButtonForceRebootLink.Text = "Windowsを強制再起動するショートカットを作成(&C)"
        Me.ButtonForceRebootLink.UseVisualStyleBackColor = True
        '
        'ButtonForceReboot
        '
        Me.ButtonForceReboot.Location = New System.Drawing.Point(22, 366)
        Me.ButtonForceReboot.Name = "ButtonForceReboot"
        Me.ButtonForceReboot.Size = New System.Drawing.Size(326, 23)
        Me.ButtonForceReboot.TabIndex = 11
        Me.ButtonForceReboot.Text = "Windowsを強制再起動する(&F)"
        Me.ButtonForceReboot.UseVisualStyleBackColor = True
        '
        'ButtonRebootLink
        '
        Me.ButtonRebootLink.Location = New System.Drawing.Point(354, 308)
        Me.ButtonRebootLink.Name = "ButtonRebootLink"
        Me.ButtonRebootLink.Size = New System.Drawing.Size(326, 23)
        Me.ButtonRebootLink.TabIndex = 13
        Me.ButtonRebootLink.Text = "Windowsを再起動するショートカットを作成(&E)"
        Me.ButtonRebootLink.UseVisualStyleBackColor = True
        '
        'ButtonReboot
        '
        Me.ButtonReboot.Location = New System.Drawing.Point(22, 308)
        Me.ButtonReboot.Name = "ButtonReboot"
        Me.ButtonReboot.Size = New System.Drawing.Size(326, 23)
        Me.ButtonReboot.TabIndex = 9
        Me.ButtonReboot.Text = "Windowsを再起動する(&R)"
        Me.ButtonReboot.UseVisualStyleBackColor = True
        '
        'ButtonLogoffLink
        '
        Me.ButtonLogoffLink.Location = New System.Drawing.Point(354, 337)
        Me.ButtonLogoffLink.Name = "ButtonLogoffLink"
        Me.ButtonLogoffLink.Size = New System.Drawing.Size(326, 23)
        Me.ButtonLogoffLink.TabIndex = 14
        Me.ButtonLogoffLink.Text = "現在のユーザーからログオフするショートカットを作成(&O)"
        Me.ButtonLogoffLink.UseVisualStyleBackColor = True
        '
        'ButtonLogoff
        '
        Me.ButtonLogoff.Location = New System.Drawing.Point(22, 337)
        Me.ButtonLogoff.Name = "ButtonLogoff"
        Me.ButtonLogoff.Size = New System.Drawing.Size(326, 23)
        Me.ButtonLogoff.TabIndex = 10
        Me.ButtonLogoff.Text = "現在のユーザーからログオフする(&S)"
        Me.ButtonLogoff.UseVisualStyleBackColor = True
        '
        'ButtonShutdownLink
        '
        Me.ButtonShutdownLink.Location = New System.Drawing.Point(354, 279)
        Me.ButtonShutdownLink.Name = "ButtonShutdownLink"
        Me.ButtonShutdownLink.Size = New System.Drawing.Size(326, 23)
        Me.ButtonShutdownLink.TabIndex = 12
        Me.ButtonShutdownLink.Text = "Windowsをシャットダウンするショートカットを作成(&U)"
        Me.ButtonShutdownLink.UseVisualStyleBackColor = True
        '
        'ButtonShutdown
        '
        Me.ButtonShutdown.Location = New System.Drawing.Point(22, 279)
        Me.ButtonShutdown.Name = "ButtonShutdown"
        Me.ButtonShutdown.Size = New System.Drawing.Size(326, 23)
        Me.ButtonShutdown.TabIndex = 8
        Me.ButtonShutdown.Text = "Windowsをシャットダウンする(&S)"
        Me.ButtonShutdown.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Location = New System.Drawing.Point(43, 213)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(187, 16)
        Me.RadioButton5.TabIndex = 11
        Me.RadioButton5.Text = "制限付きサイト・ゾーンまで許可(&4)"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(43, 191)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(176, 16)
        Me.RadioButton4.TabIndex = 10
        Me.RadioButton4.Text = "インターネット・ゾーンまで許可(&3)"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(43, 169)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(189, 16)
        Me.RadioButton3.TabIndex = 9
        Me.RadioButton3.Text = "信頼済みサイト・ゾーンまで許可(&2)"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(43, 147)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(174, 16)
        Me.RadioButton2.TabIndex = 8
        Me.RadioButton2.Text = "イントラネット・ゾーンまで許可(&1)"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(43, 125)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(185, 16)
        Me.RadioButton1.TabIndex = 7
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "マイコンピュータ・ゾーンまで許可(&0)"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(20, 110)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(230, 12)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "CHMファイルの取扱いを許可する範囲を広げる："
        '
        'CheckBoxFolderCmdAdmin
        '
        Me.CheckBoxFolderCmdAdmin.AutoSize = True
        Me.CheckBoxFolderCmdAdmin.Location = New System.Drawing.Point(22, 57)
        Me.CheckBoxFolderCmdAdmin.Name = "CheckBoxFolderCmdAdmin"
        Me.CheckBoxFolderCmdAdmin.Size = New System.Drawing.Size(515, 16)
        Me.CheckBoxFolderCmdAdmin.TabIndex = 3
        Me.CheckBoxFolderCmdAdmin.Text = "任意のフォルダのコンテキストメニューに、管理者に昇格してコマンドプロンプトを開くメニュー項目を加える(&A)"
        Me.CheckBoxFolderCmdAdmin.UseVisualStyleBackColor = True
        '
        'CheckBoxFolderCmd
        '
        Me.CheckBoxFolderCmd.AutoSize = True
        Me.CheckBoxFolderCmd.Location = New System.Drawing.Point(22, 18)
        Me.CheckBoxFolderCmd.Name = "CheckBoxFolderCmd"
        Me.CheckBoxFolderCmd.Size = New System.Drawing.Size(420, 16)
        Me.CheckBoxFolderCmd.TabIndex = 0
        Me.CheckBoxFolderCmd.Text = "任意のフォルダのコンテキストメニューにコマンドプロンプトを開くメニュー項目を加える(&C)"
        Me.CheckBoxFolderCmd.UseVisualStyleBackColor = True
        '
        'TabPageAbout
        '
        Me.TabPageAbout.AutoScroll = True
        Me.TabPageAbout.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPageAbout.Controls.Add(Me.AboutBox1)
        Me.TabPageAbout.Controls.Add(Me.LinkLabel1)
        Me.TabPageAbout.Controls.Add(Me.Label3)
        Me.TabPageAbout.Controls.Add(Me.Label2)
        Me.TabPageAbout.Controls.Add(Me.Label1)
        Me.TabPageAbout.Controls.Add(Me.PictureBox1)
        Me.TabPageAbout.Location = New System.Drawing.Point(4, 22)
        Me.TabPageAbout.Name = "TabPageAbout"
        Me.TabPageAbout.Size = New System.Drawing.Size(704, 500)
        Me.TabPageAbout.TabIndex = 5
        Me.TabPageAbout.Text = "バージョン情報"
        '
        'AboutBox1
        '
        Me.AboutBox1.Location = New System.Drawing.Point(42, 132)
        Me.AboutBox1.Multiline = True
        Me.AboutBox1.Name = "AboutBox1"
        Me.AboutBox1.ReadOnly = True
        Me.AboutBox1.Size = New System.Drawing.Size(609, 186)
        Me.AboutBox1.TabIndex = 5
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(91, 92)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(124, 12)
        Me.LinkLabel1.TabIndex = 4
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "http://www.example-software.example/"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(91, 57)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(192, 12)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Copyright(C) 2016 Example Software"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(217, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 12)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "version 0.91β"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(86, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(117, 21)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "いじくるLite "
        '
        'PictureBox1
        '
        Me.PictureBox1.ErrorImage = Nothing
        Me.PictureBox1.Image = My.Resources.Resources.ZensaVan
        Me.PictureBox1.InitialImage = My.Resources.Resources.ZensaVan
        Me.PictureBox1.Location = New System.Drawing.Point(29, 31)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(40, 38)
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'ButtonHelp
        '
        Me.ButtonHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonHelp.Location = New System.Drawing.Point(625, 7)
        Me.ButtonHelp.Name = "ButtonHelp"
        Me.ButtonHelp.Size = New System.Drawing.Size(75, 23)
        Me.ButtonHelp.TabIndex = 2
        Me.ButtonHelp.Text = "ヘルプ(&H)"
        Me.ButtonHelp.UseVisualStyleBackColor = True
        '
        'ButtonExit
        '
        Me.ButtonExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonExit.Location = New System.Drawing.Point(544, 7)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(75, 23)
        Me.ButtonExit.TabIndex = 1
        Me.ButtonExit.Text = "終了(&X)"
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Location = New System.Drawing.Point(463, 7)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "適用(&R)"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButtonExit
        Me.ClientSize = New System.Drawing.Size(712, 565)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(302, 302)
        Me.Name = "Form1"
        Me.Text = "いじくるLite"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage_AL_RUN.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.TabPage_AL_ONCE.ResumeLayout(False)
        Me.TabPage_KO_RUN.ResumeLayout(False)
        Me.TabPage_KO_ONCE.ResumeLayout(False)
        Me.TabPageOther.ResumeLayout(False)
        Me.TabPageOther.PerformLayout()
        Me.TabPageAbout.ResumeLayout(False)
        Me.TabPageAbout.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage_AL_RUN As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_AL_ONCE As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_KO_RUN As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_KO_ONCE As System.Windows.Forms.TabPage
    Friend WithEvents TabPageOther As System.Windows.Forms.TabPage
    Friend WithEvents TabPageAbout As System.Windows.Forms.TabPage
    Friend WithEvents ButtonHelp As System.Windows.Forms.Button
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ListView_AL_RUN As System.Windows.Forms.ListView
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents AboutBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListView_AL_ONCE As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListView_KO_RUN As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListView_KO_ONCE As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ButtonDel_AL_RUN As System.Windows.Forms.Button
    Friend WithEvents ButtonEdit_AL_RUN As System.Windows.Forms.Button
    Friend WithEvents ButtonAdd_AL_RUN As System.Windows.Forms.Button
    Friend WithEvents ButtonDel_AL_ONCE As System.Windows.Forms.Button
    Friend WithEvents ButtonEdit_AL_ONCE As System.Windows.Forms.Button
    Friend WithEvents ButtonAdd_AL_ONCE As System.Windows.Forms.Button
    Friend WithEvents ButtonDel_KO_RUN As System.Windows.Forms.Button
    Friend WithEvents ButtonEdit_KO_RUN As System.Windows.Forms.Button
    Friend WithEvents ButtonAdd_KO_RUN As System.Windows.Forms.Button
    Friend WithEvents ButtonDel_KO_ONCE As System.Windows.Forms.Button
    Friend WithEvents ButtonEdit_KO_ONCE As System.Windows.Forms.Button
    Friend WithEvents ButtonAdd_KO_ONCE As System.Windows.Forms.Button
    Friend WithEvents CheckBoxFolderCmd As System.Windows.Forms.CheckBox
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ButtonForceReboot As System.Windows.Forms.Button
    Friend WithEvents ButtonReboot As System.Windows.Forms.Button
    Friend WithEvents ButtonLogoff As System.Windows.Forms.Button
    Friend WithEvents ButtonShutdown As System.Windows.Forms.Button
    Friend WithEvents ButtonForceRebootLink As System.Windows.Forms.Button
    Friend WithEvents ButtonRebootLink As System.Windows.Forms.Button
    Friend WithEvents ButtonLogoffLink As System.Windows.Forms.Button
    Friend WithEvents ButtonShutdownLink As System.Windows.Forms.Button
    Friend WithEvents CheckBoxFolderCmdAdmin As System.Windows.Forms.CheckBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItemAdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemDel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextBoxFolderCmdAdmin As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxFolderCmd As System.Windows.Forms.TextBox
    Friend WithEvents LabelFolderCmdAdmin As System.Windows.Forms.Label
    Friend WithEvents LabelFolderCmd As System.Windows.Forms.Label

End Class
