<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormMainWindow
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormMainWindow))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage_AL_RUN = New System.Windows.Forms.TabPage()
        Me.ButtonOpenTaskMgr_AL_RUN = New System.Windows.Forms.Button()
        Me.ButtonOpenStartup_AL_RUN = New System.Windows.Forms.Button()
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
        Me.ButtonOpenTaskMgr_KO_RUN = New System.Windows.Forms.Button()
        Me.ButtonStartup__KO_RUN = New System.Windows.Forms.Button()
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
        Me.TextBoxFolderTimeStamp = New System.Windows.Forms.TextBox()
        Me.TextBoxFolderCmdAdmin = New System.Windows.Forms.TextBox()
        Me.TextBoxFileTimeStamp = New System.Windows.Forms.TextBox()
        Me.TextBoxFolderCmd = New System.Windows.Forms.TextBox()
        Me.LabelFolderTimeStamp = New System.Windows.Forms.Label()
        Me.LabelFolderCmdAdmin = New System.Windows.Forms.Label()
        Me.LabelFileTimeStamp = New System.Windows.Forms.Label()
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
        Me.CheckBoxFolderTimeStamp = New System.Windows.Forms.CheckBox()
        Me.CheckBoxFolderCmdAdmin = New System.Windows.Forms.CheckBox()
        Me.CheckBoxFileTimeStamp = New System.Windows.Forms.CheckBox()
        Me.CheckBoxFolderCmd = New System.Windows.Forms.CheckBox()
        Me.TabPageAbout = New System.Windows.Forms.TabPage()
        Me.AboutBox1 = New System.Windows.Forms.TextBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.LabelCopyrightString = New System.Windows.Forms.Label()
        Me.LabelVersionString = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ButtonHelp = New System.Windows.Forms.Button()
        Me.ButtonExit = New System.Windows.Forms.Button()
        Me.ButtonOK = New System.Windows.Forms.Button()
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
        resources.ApplyResources(Me.SplitContainer1, "SplitContainer1")
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.TabControl1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.ButtonHelp)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ButtonExit)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ButtonOK)
        '
        'TabControl1
        '
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Controls.Add(Me.TabPage_AL_RUN)
        Me.TabControl1.Controls.Add(Me.TabPage_AL_ONCE)
        Me.TabControl1.Controls.Add(Me.TabPage_KO_RUN)
        Me.TabControl1.Controls.Add(Me.TabPage_KO_ONCE)
        Me.TabControl1.Controls.Add(Me.TabPageOther)
        Me.TabControl1.Controls.Add(Me.TabPageAbout)
        Me.TabControl1.ImageList = Me.ImageList1
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        '
        'TabPage_AL_RUN
        '
        Me.TabPage_AL_RUN.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPage_AL_RUN.Controls.Add(Me.ButtonOpenTaskMgr_AL_RUN)
        Me.TabPage_AL_RUN.Controls.Add(Me.ButtonOpenStartup_AL_RUN)
        Me.TabPage_AL_RUN.Controls.Add(Me.ButtonDel_AL_RUN)
        Me.TabPage_AL_RUN.Controls.Add(Me.ListView_AL_RUN)
        Me.TabPage_AL_RUN.Controls.Add(Me.ButtonEdit_AL_RUN)
        Me.TabPage_AL_RUN.Controls.Add(Me.ButtonAdd_AL_RUN)
        resources.ApplyResources(Me.TabPage_AL_RUN, "TabPage_AL_RUN")
        Me.TabPage_AL_RUN.Name = "TabPage_AL_RUN"
        '
        'ButtonOpenTaskMgr_AL_RUN
        '
        resources.ApplyResources(Me.ButtonOpenTaskMgr_AL_RUN, "ButtonOpenTaskMgr_AL_RUN")
        Me.ButtonOpenTaskMgr_AL_RUN.Name = "ButtonOpenTaskMgr_AL_RUN"
        Me.ButtonOpenTaskMgr_AL_RUN.UseVisualStyleBackColor = True
        '
        'ButtonOpenStartup_AL_RUN
        '
        resources.ApplyResources(Me.ButtonOpenStartup_AL_RUN, "ButtonOpenStartup_AL_RUN")
        Me.ButtonOpenStartup_AL_RUN.Name = "ButtonOpenStartup_AL_RUN"
        Me.ButtonOpenStartup_AL_RUN.UseVisualStyleBackColor = True
        '
        'ButtonDel_AL_RUN
        '
        resources.ApplyResources(Me.ButtonDel_AL_RUN, "ButtonDel_AL_RUN")
        Me.ButtonDel_AL_RUN.Name = "ButtonDel_AL_RUN"
        Me.ButtonDel_AL_RUN.UseVisualStyleBackColor = True
        '
        'ListView_AL_RUN
        '
        resources.ApplyResources(Me.ListView_AL_RUN, "ListView_AL_RUN")
        Me.ListView_AL_RUN.BackColor = System.Drawing.SystemColors.Window
        Me.ListView_AL_RUN.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.ListView_AL_RUN.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView_AL_RUN.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListView_AL_RUN.HideSelection = False
        Me.ListView_AL_RUN.MultiSelect = False
        Me.ListView_AL_RUN.Name = "ListView_AL_RUN"
        Me.ListView_AL_RUN.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.ListView_AL_RUN.UseCompatibleStateImageBehavior = False
        Me.ListView_AL_RUN.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        resources.ApplyResources(Me.ColumnHeader1, "ColumnHeader1")
        '
        'ColumnHeader2
        '
        resources.ApplyResources(Me.ColumnHeader2, "ColumnHeader2")
        '
        'ContextMenuStrip1
        '
        resources.ApplyResources(Me.ContextMenuStrip1, "ContextMenuStrip1")
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItemAdd, Me.ToolStripMenuItemEdit, Me.ToolStripMenuItemDel})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        '
        'ToolStripMenuItemAdd
        '
        Me.ToolStripMenuItemAdd.Name = "ToolStripMenuItemAdd"
        resources.ApplyResources(Me.ToolStripMenuItemAdd, "ToolStripMenuItemAdd")
        '
        'ToolStripMenuItemEdit
        '
        resources.ApplyResources(Me.ToolStripMenuItemEdit, "ToolStripMenuItemEdit")
        Me.ToolStripMenuItemEdit.Name = "ToolStripMenuItemEdit"
        '
        'ToolStripMenuItemDel
        '
        Me.ToolStripMenuItemDel.Name = "ToolStripMenuItemDel"
        resources.ApplyResources(Me.ToolStripMenuItemDel, "ToolStripMenuItemDel")
        '
        'ButtonEdit_AL_RUN
        '
        resources.ApplyResources(Me.ButtonEdit_AL_RUN, "ButtonEdit_AL_RUN")
        Me.ButtonEdit_AL_RUN.Name = "ButtonEdit_AL_RUN"
        Me.ButtonEdit_AL_RUN.UseVisualStyleBackColor = True
        '
        'ButtonAdd_AL_RUN
        '
        resources.ApplyResources(Me.ButtonAdd_AL_RUN, "ButtonAdd_AL_RUN")
        Me.ButtonAdd_AL_RUN.Name = "ButtonAdd_AL_RUN"
        Me.ButtonAdd_AL_RUN.UseVisualStyleBackColor = True
        '
        'TabPage_AL_ONCE
        '
        Me.TabPage_AL_ONCE.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPage_AL_ONCE.Controls.Add(Me.ButtonDel_AL_ONCE)
        Me.TabPage_AL_ONCE.Controls.Add(Me.ButtonEdit_AL_ONCE)
        Me.TabPage_AL_ONCE.Controls.Add(Me.ButtonAdd_AL_ONCE)
        Me.TabPage_AL_ONCE.Controls.Add(Me.ListView_AL_ONCE)
        resources.ApplyResources(Me.TabPage_AL_ONCE, "TabPage_AL_ONCE")
        Me.TabPage_AL_ONCE.Name = "TabPage_AL_ONCE"
        '
        'ButtonDel_AL_ONCE
        '
        resources.ApplyResources(Me.ButtonDel_AL_ONCE, "ButtonDel_AL_ONCE")
        Me.ButtonDel_AL_ONCE.Name = "ButtonDel_AL_ONCE"
        Me.ButtonDel_AL_ONCE.UseVisualStyleBackColor = True
        '
        'ButtonEdit_AL_ONCE
        '
        resources.ApplyResources(Me.ButtonEdit_AL_ONCE, "ButtonEdit_AL_ONCE")
        Me.ButtonEdit_AL_ONCE.Name = "ButtonEdit_AL_ONCE"
        Me.ButtonEdit_AL_ONCE.UseVisualStyleBackColor = True
        '
        'ButtonAdd_AL_ONCE
        '
        resources.ApplyResources(Me.ButtonAdd_AL_ONCE, "ButtonAdd_AL_ONCE")
        Me.ButtonAdd_AL_ONCE.Name = "ButtonAdd_AL_ONCE"
        Me.ButtonAdd_AL_ONCE.UseVisualStyleBackColor = True
        '
        'ListView_AL_ONCE
        '
        resources.ApplyResources(Me.ListView_AL_ONCE, "ListView_AL_ONCE")
        Me.ListView_AL_ONCE.BackColor = System.Drawing.SystemColors.Window
        Me.ListView_AL_ONCE.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3, Me.ColumnHeader4})
        Me.ListView_AL_ONCE.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView_AL_ONCE.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListView_AL_ONCE.HideSelection = False
        Me.ListView_AL_ONCE.MultiSelect = False
        Me.ListView_AL_ONCE.Name = "ListView_AL_ONCE"
        Me.ListView_AL_ONCE.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.ListView_AL_ONCE.UseCompatibleStateImageBehavior = False
        Me.ListView_AL_ONCE.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader3
        '
        resources.ApplyResources(Me.ColumnHeader3, "ColumnHeader3")
        '
        'ColumnHeader4
        '
        resources.ApplyResources(Me.ColumnHeader4, "ColumnHeader4")
        '
        'TabPage_KO_RUN
        '
        Me.TabPage_KO_RUN.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPage_KO_RUN.Controls.Add(Me.ButtonOpenTaskMgr_KO_RUN)
        Me.TabPage_KO_RUN.Controls.Add(Me.ButtonStartup__KO_RUN)
        Me.TabPage_KO_RUN.Controls.Add(Me.ButtonDel_KO_RUN)
        Me.TabPage_KO_RUN.Controls.Add(Me.ButtonEdit_KO_RUN)
        Me.TabPage_KO_RUN.Controls.Add(Me.ButtonAdd_KO_RUN)
        Me.TabPage_KO_RUN.Controls.Add(Me.ListView_KO_RUN)
        resources.ApplyResources(Me.TabPage_KO_RUN, "TabPage_KO_RUN")
        Me.TabPage_KO_RUN.Name = "TabPage_KO_RUN"
        '
        'ButtonOpenTaskMgr_KO_RUN
        '
        resources.ApplyResources(Me.ButtonOpenTaskMgr_KO_RUN, "ButtonOpenTaskMgr_KO_RUN")
        Me.ButtonOpenTaskMgr_KO_RUN.Name = "ButtonOpenTaskMgr_KO_RUN"
        Me.ButtonOpenTaskMgr_KO_RUN.UseVisualStyleBackColor = True
        '
        'ButtonStartup__KO_RUN
        '
        resources.ApplyResources(Me.ButtonStartup__KO_RUN, "ButtonStartup__KO_RUN")
        Me.ButtonStartup__KO_RUN.Name = "ButtonStartup__KO_RUN"
        Me.ButtonStartup__KO_RUN.UseVisualStyleBackColor = True
        '
        'ButtonDel_KO_RUN
        '
        resources.ApplyResources(Me.ButtonDel_KO_RUN, "ButtonDel_KO_RUN")
        Me.ButtonDel_KO_RUN.Name = "ButtonDel_KO_RUN"
        Me.ButtonDel_KO_RUN.UseVisualStyleBackColor = True
        '
        'ButtonEdit_KO_RUN
        '
        resources.ApplyResources(Me.ButtonEdit_KO_RUN, "ButtonEdit_KO_RUN")
        Me.ButtonEdit_KO_RUN.Name = "ButtonEdit_KO_RUN"
        Me.ButtonEdit_KO_RUN.UseVisualStyleBackColor = True
        '
        'ButtonAdd_KO_RUN
        '
        resources.ApplyResources(Me.ButtonAdd_KO_RUN, "ButtonAdd_KO_RUN")
        Me.ButtonAdd_KO_RUN.Name = "ButtonAdd_KO_RUN"
        Me.ButtonAdd_KO_RUN.UseVisualStyleBackColor = True
        '
        'ListView_KO_RUN
        '
        resources.ApplyResources(Me.ListView_KO_RUN, "ListView_KO_RUN")
        Me.ListView_KO_RUN.BackColor = System.Drawing.SystemColors.Window
        Me.ListView_KO_RUN.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader5, Me.ColumnHeader6})
        Me.ListView_KO_RUN.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView_KO_RUN.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListView_KO_RUN.HideSelection = False
        Me.ListView_KO_RUN.MultiSelect = False
        Me.ListView_KO_RUN.Name = "ListView_KO_RUN"
        Me.ListView_KO_RUN.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.ListView_KO_RUN.UseCompatibleStateImageBehavior = False
        Me.ListView_KO_RUN.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader5
        '
        resources.ApplyResources(Me.ColumnHeader5, "ColumnHeader5")
        '
        'ColumnHeader6
        '
        resources.ApplyResources(Me.ColumnHeader6, "ColumnHeader6")
        '
        'TabPage_KO_ONCE
        '
        Me.TabPage_KO_ONCE.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPage_KO_ONCE.Controls.Add(Me.ButtonDel_KO_ONCE)
        Me.TabPage_KO_ONCE.Controls.Add(Me.ButtonEdit_KO_ONCE)
        Me.TabPage_KO_ONCE.Controls.Add(Me.ButtonAdd_KO_ONCE)
        Me.TabPage_KO_ONCE.Controls.Add(Me.ListView_KO_ONCE)
        resources.ApplyResources(Me.TabPage_KO_ONCE, "TabPage_KO_ONCE")
        Me.TabPage_KO_ONCE.Name = "TabPage_KO_ONCE"
        '
        'ButtonDel_KO_ONCE
        '
        resources.ApplyResources(Me.ButtonDel_KO_ONCE, "ButtonDel_KO_ONCE")
        Me.ButtonDel_KO_ONCE.Name = "ButtonDel_KO_ONCE"
        Me.ButtonDel_KO_ONCE.UseVisualStyleBackColor = True
        '
        'ButtonEdit_KO_ONCE
        '
        resources.ApplyResources(Me.ButtonEdit_KO_ONCE, "ButtonEdit_KO_ONCE")
        Me.ButtonEdit_KO_ONCE.Name = "ButtonEdit_KO_ONCE"
        Me.ButtonEdit_KO_ONCE.UseVisualStyleBackColor = True
        '
        'ButtonAdd_KO_ONCE
        '
        resources.ApplyResources(Me.ButtonAdd_KO_ONCE, "ButtonAdd_KO_ONCE")
        Me.ButtonAdd_KO_ONCE.Name = "ButtonAdd_KO_ONCE"
        Me.ButtonAdd_KO_ONCE.UseVisualStyleBackColor = True
        '
        'ListView_KO_ONCE
        '
        resources.ApplyResources(Me.ListView_KO_ONCE, "ListView_KO_ONCE")
        Me.ListView_KO_ONCE.BackColor = System.Drawing.SystemColors.Window
        Me.ListView_KO_ONCE.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader7, Me.ColumnHeader8})
        Me.ListView_KO_ONCE.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView_KO_ONCE.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListView_KO_ONCE.HideSelection = False
        Me.ListView_KO_ONCE.MultiSelect = False
        Me.ListView_KO_ONCE.Name = "ListView_KO_ONCE"
        Me.ListView_KO_ONCE.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.ListView_KO_ONCE.UseCompatibleStateImageBehavior = False
        Me.ListView_KO_ONCE.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader7
        '
        resources.ApplyResources(Me.ColumnHeader7, "ColumnHeader7")
        '
        'ColumnHeader8
        '
        resources.ApplyResources(Me.ColumnHeader8, "ColumnHeader8")
        '
        'TabPageOther
        '
        resources.ApplyResources(Me.TabPageOther, "TabPageOther")
        Me.TabPageOther.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPageOther.Controls.Add(Me.TextBoxFolderTimeStamp)
        Me.TabPageOther.Controls.Add(Me.TextBoxFolderCmdAdmin)
        Me.TabPageOther.Controls.Add(Me.TextBoxFileTimeStamp)
        Me.TabPageOther.Controls.Add(Me.TextBoxFolderCmd)
        Me.TabPageOther.Controls.Add(Me.LabelFolderTimeStamp)
        Me.TabPageOther.Controls.Add(Me.LabelFolderCmdAdmin)
        Me.TabPageOther.Controls.Add(Me.LabelFileTimeStamp)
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
        Me.TabPageOther.Controls.Add(Me.CheckBoxFolderTimeStamp)
        Me.TabPageOther.Controls.Add(Me.CheckBoxFolderCmdAdmin)
        Me.TabPageOther.Controls.Add(Me.CheckBoxFileTimeStamp)
        Me.TabPageOther.Controls.Add(Me.CheckBoxFolderCmd)
        Me.TabPageOther.Name = "TabPageOther"
        '
        'TextBoxFolderTimeStamp
        '
        resources.ApplyResources(Me.TextBoxFolderTimeStamp, "TextBoxFolderTimeStamp")
        Me.TextBoxFolderTimeStamp.Name = "TextBoxFolderTimeStamp"
        '
        'TextBoxFolderCmdAdmin
        '
        resources.ApplyResources(Me.TextBoxFolderCmdAdmin, "TextBoxFolderCmdAdmin")
        Me.TextBoxFolderCmdAdmin.Name = "TextBoxFolderCmdAdmin"
        '
        'TextBoxFileTimeStamp
        '
        resources.ApplyResources(Me.TextBoxFileTimeStamp, "TextBoxFileTimeStamp")
        Me.TextBoxFileTimeStamp.Name = "TextBoxFileTimeStamp"
        '
        'TextBoxFolderCmd
        '
        resources.ApplyResources(Me.TextBoxFolderCmd, "TextBoxFolderCmd")
        Me.TextBoxFolderCmd.Name = "TextBoxFolderCmd"
        '
        'LabelFolderTimeStamp
        '
        resources.ApplyResources(Me.LabelFolderTimeStamp, "LabelFolderTimeStamp")
        Me.LabelFolderTimeStamp.Name = "LabelFolderTimeStamp"
        '
        'LabelFolderCmdAdmin
        '
        resources.ApplyResources(Me.LabelFolderCmdAdmin, "LabelFolderCmdAdmin")
        Me.LabelFolderCmdAdmin.Name = "LabelFolderCmdAdmin"
        '
        'LabelFileTimeStamp
        '
        resources.ApplyResources(Me.LabelFileTimeStamp, "LabelFileTimeStamp")
        Me.LabelFileTimeStamp.Name = "LabelFileTimeStamp"
        '
        'LabelFolderCmd
        '
        resources.ApplyResources(Me.LabelFolderCmd, "LabelFolderCmd")
        Me.LabelFolderCmd.Name = "LabelFolderCmd"
        '
        'ButtonForceRebootLink
        '
        resources.ApplyResources(Me.ButtonForceRebootLink, "ButtonForceRebootLink")
        Me.ButtonForceRebootLink.Name = "ButtonForceRebootLink"
        Me.ButtonForceRebootLink.UseVisualStyleBackColor = True
        '
        'ButtonForceReboot
        '
        resources.ApplyResources(Me.ButtonForceReboot, "ButtonForceReboot")
        Me.ButtonForceReboot.Name = "ButtonForceReboot"
        Me.ButtonForceReboot.UseVisualStyleBackColor = True
        '
        'ButtonRebootLink
        '
        resources.ApplyResources(Me.ButtonRebootLink, "ButtonRebootLink")
        Me.ButtonRebootLink.Name = "ButtonRebootLink"
        Me.ButtonRebootLink.UseVisualStyleBackColor = True
        '
        'ButtonReboot
        '
        resources.ApplyResources(Me.ButtonReboot, "ButtonReboot")
        Me.ButtonReboot.Name = "ButtonReboot"
        Me.ButtonReboot.UseVisualStyleBackColor = True
        '
        'ButtonLogoffLink
        '
        resources.ApplyResources(Me.ButtonLogoffLink, "ButtonLogoffLink")
        Me.ButtonLogoffLink.Name = "ButtonLogoffLink"
        Me.ButtonLogoffLink.UseVisualStyleBackColor = True
        '
        'ButtonLogoff
        '
        resources.ApplyResources(Me.ButtonLogoff, "ButtonLogoff")
        Me.ButtonLogoff.Name = "ButtonLogoff"
        Me.ButtonLogoff.UseVisualStyleBackColor = True
        '
        'ButtonShutdownLink
        '
        resources.ApplyResources(Me.ButtonShutdownLink, "ButtonShutdownLink")
        Me.ButtonShutdownLink.Name = "ButtonShutdownLink"
        Me.ButtonShutdownLink.UseVisualStyleBackColor = True
        '
        'ButtonShutdown
        '
        resources.ApplyResources(Me.ButtonShutdown, "ButtonShutdown")
        Me.ButtonShutdown.Name = "ButtonShutdown"
        Me.ButtonShutdown.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        resources.ApplyResources(Me.RadioButton5, "RadioButton5")
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        resources.ApplyResources(Me.RadioButton4, "RadioButton4")
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        resources.ApplyResources(Me.RadioButton3, "RadioButton3")
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        resources.ApplyResources(Me.RadioButton2, "RadioButton2")
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        resources.ApplyResources(Me.RadioButton1, "RadioButton1")
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'CheckBoxFolderTimeStamp
        '
        resources.ApplyResources(Me.CheckBoxFolderTimeStamp, "CheckBoxFolderTimeStamp")
        Me.CheckBoxFolderTimeStamp.Name = "CheckBoxFolderTimeStamp"
        Me.CheckBoxFolderTimeStamp.UseVisualStyleBackColor = True
        '
        'CheckBoxFolderCmdAdmin
        '
        resources.ApplyResources(Me.CheckBoxFolderCmdAdmin, "CheckBoxFolderCmdAdmin")
        Me.CheckBoxFolderCmdAdmin.Name = "CheckBoxFolderCmdAdmin"
        Me.CheckBoxFolderCmdAdmin.UseVisualStyleBackColor = True
        '
        'CheckBoxFileTimeStamp
        '
        resources.ApplyResources(Me.CheckBoxFileTimeStamp, "CheckBoxFileTimeStamp")
        Me.CheckBoxFileTimeStamp.Name = "CheckBoxFileTimeStamp"
        Me.CheckBoxFileTimeStamp.UseVisualStyleBackColor = True
        '
        'CheckBoxFolderCmd
        '
        resources.ApplyResources(Me.CheckBoxFolderCmd, "CheckBoxFolderCmd")
        Me.CheckBoxFolderCmd.Name = "CheckBoxFolderCmd"
        Me.CheckBoxFolderCmd.UseVisualStyleBackColor = True
        '
        'TabPageAbout
        '
        resources.ApplyResources(Me.TabPageAbout, "TabPageAbout")
        Me.TabPageAbout.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPageAbout.Controls.Add(Me.AboutBox1)
        Me.TabPageAbout.Controls.Add(Me.LinkLabel1)
        Me.TabPageAbout.Controls.Add(Me.LabelCopyrightString)
        Me.TabPageAbout.Controls.Add(Me.LabelVersionString)
        Me.TabPageAbout.Controls.Add(Me.Label1)
        Me.TabPageAbout.Controls.Add(Me.PictureBox1)
        Me.TabPageAbout.Name = "TabPageAbout"
        '
        'AboutBox1
        '
        resources.ApplyResources(Me.AboutBox1, "AboutBox1")
        Me.AboutBox1.Name = "AboutBox1"
        Me.AboutBox1.ReadOnly = True
        '
        'LinkLabel1
        '
        resources.ApplyResources(Me.LinkLabel1, "LinkLabel1")
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.TabStop = True
        '
        'LabelCopyrightString
        '
        resources.ApplyResources(Me.LabelCopyrightString, "LabelCopyrightString")
        Me.LabelCopyrightString.Name = "LabelCopyrightString"
        '
        'LabelVersionString
        '
        resources.ApplyResources(Me.LabelVersionString, "LabelVersionString")
        Me.LabelVersionString.Name = "LabelVersionString"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'PictureBox1
        '
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Image = My.Resources.Resources.ZensaVan
        Me.PictureBox1.InitialImage = My.Resources.Resources.ZensaVan
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "bootrun_AL_RUN.ICO")
        Me.ImageList1.Images.SetKeyName(1, "bootrun_AL_ONCE.ICO")
        Me.ImageList1.Images.SetKeyName(2, "bootrun_KO_RUN.ICO")
        Me.ImageList1.Images.SetKeyName(3, "bootrun_KO_ONCE.ICO")
        Me.ImageList1.Images.SetKeyName(4, "ZensaVan.ico")
        Me.ImageList1.Images.SetKeyName(5, "232.ICO")
        '
        'ButtonHelp
        '
        resources.ApplyResources(Me.ButtonHelp, "ButtonHelp")
        Me.ButtonHelp.Name = "ButtonHelp"
        Me.ButtonHelp.UseVisualStyleBackColor = True
        '
        'ButtonExit
        '
        resources.ApplyResources(Me.ButtonExit, "ButtonExit")
        Me.ButtonExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'ButtonOK
        '
        resources.ApplyResources(Me.ButtonOK, "ButtonOK")
        Me.ButtonOK.Name = "ButtonOK"
        Me.ButtonOK.UseVisualStyleBackColor = True
        '
        'FormMainWindow
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButtonExit
        Me.Controls.Add(Me.SplitContainer1)
        Me.Name = "FormMainWindow"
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
    Friend WithEvents ButtonOK As System.Windows.Forms.Button
    Friend WithEvents ListView_AL_RUN As System.Windows.Forms.ListView
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents LabelCopyrightString As System.Windows.Forms.Label
    Friend WithEvents LabelVersionString As System.Windows.Forms.Label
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
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents TextBoxFolderTimeStamp As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxFileTimeStamp As System.Windows.Forms.TextBox
    Friend WithEvents LabelFolderTimeStamp As System.Windows.Forms.Label
    Friend WithEvents LabelFileTimeStamp As System.Windows.Forms.Label
    Friend WithEvents CheckBoxFolderTimeStamp As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxFileTimeStamp As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonOpenStartup_AL_RUN As System.Windows.Forms.Button
    Friend WithEvents ButtonStartup__KO_RUN As System.Windows.Forms.Button
    Friend WithEvents ButtonOpenTaskMgr_AL_RUN As System.Windows.Forms.Button
    Friend WithEvents ButtonOpenTaskMgr_KO_RUN As Button
End Class
