Partial Class frmSetup
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("S.S.C")
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("C.B.S.E")
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("I.C.S.E")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSetup))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.SimpleTabControl1 = New Boot.UI.SimpleTabControl
        Me.TP_SchoolConfig = New Boot.UI.SimpleTabPage
        Me.DeleteLinkLabel = New System.Windows.Forms.LinkLabel
        Me.LogoPictureBox = New System.Windows.Forms.PictureBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.SaveButton = New QuestionBank.VistaButton(Me.components)
        Me.SchoolNameTextBox = New System.Windows.Forms.TextBox
        Me.BrowseButton = New QuestionBank.VistaButton(Me.components)
        Me.Label4 = New System.Windows.Forms.Label
        Me.LogoTextBox = New System.Windows.Forms.TextBox
        Me.SubjectsTabPage = New Boot.UI.SimpleTabPage
        Me.SubjectsDataGridView = New System.Windows.Forms.DataGridView
        Me.SubjectsContextMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.editToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.deleteToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ClearButton = New QuestionBank.VistaButton(Me.components)
        Me.Label20 = New System.Windows.Forms.Label
        Me.SubjectSaveButton = New QuestionBank.VistaButton(Me.components)
        Me.SubjectTextBox = New System.Windows.Forms.TextBox
        Me.TP_School = New Boot.UI.SimpleTabPage
        Me.llblSch_ConfigEdit = New System.Windows.Forms.LinkLabel
        Me.MoveDownButton = New QuestionBank.SkinButton(Me.components)
        Me.llblSchConfigAdd = New System.Windows.Forms.LinkLabel
        Me.MoveUpButton = New QuestionBank.SkinButton(Me.components)
        Me.TreeView1 = New System.Windows.Forms.TreeView
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.mnuStandard = New System.Windows.Forms.MenuItem
        Me.mnuSubject = New System.Windows.Forms.MenuItem
        Me.mnuChapter = New System.Windows.Forms.MenuItem
        Me.mnuLesson = New System.Windows.Forms.MenuItem
        Me.mnuStandardDel = New System.Windows.Forms.MenuItem
        Me.mnuSubjectDel = New System.Windows.Forms.MenuItem
        Me.mnuChapterDel = New System.Windows.Forms.MenuItem
        Me.mnuTopicDel = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.mnuStandardEdit = New System.Windows.Forms.MenuItem
        Me.mnuSubjectEdit = New System.Windows.Forms.MenuItem
        Me.mnuChapterEdit = New System.Windows.Forms.MenuItem
        Me.mnuTopicEdit = New System.Windows.Forms.MenuItem
        Me.AddMediumLinkLabel = New System.Windows.Forms.LinkLabel
        Me.llblSch_ConfigDel = New System.Windows.Forms.LinkLabel
        Me.TP_ExamTypes = New Boot.UI.SimpleTabPage
        Me.ExamTypeEditLinkLabel = New System.Windows.Forms.LinkLabel
        Me.tvw_ExamTypes = New System.Windows.Forms.TreeView
        Me.CM_ExamTypes = New System.Windows.Forms.ContextMenu
        Me.mnuExamTypeAdd = New System.Windows.Forms.MenuItem
        Me.mnuExamTypeEdit = New System.Windows.Forms.MenuItem
        Me.mnuExamTypeDelete = New System.Windows.Forms.MenuItem
        Me.llblExamTypeAdd = New System.Windows.Forms.LinkLabel
        Me.llblExamTypeDelete = New System.Windows.Forms.LinkLabel
        Me.TP_QuestionTypes = New Boot.UI.SimpleTabPage
        Me.EditLinkLabel = New System.Windows.Forms.LinkLabel
        Me.QuestionTypeGroupBox = New System.Windows.Forms.GroupBox
        Me.SaveQTypeButton = New QuestionBank.VistaButton(Me.components)
        Me.AnswerTypeComboBox = New System.Windows.Forms.ComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.QuestionTypeTextBox = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.llblQTypeAdd = New System.Windows.Forms.LinkLabel
        Me.QTMediumComboBox = New System.Windows.Forms.ComboBox
        Me.llblQTypeDelete = New System.Windows.Forms.LinkLabel
        Me.SubjectComboBox = New System.Windows.Forms.ComboBox
        Me.tvw_QuestionTypes = New System.Windows.Forms.TreeView
        Me.CM_QuestionTypes = New System.Windows.Forms.ContextMenu
        Me.mnuQuestionTypesAdd = New System.Windows.Forms.MenuItem
        Me.mnuQuestionTypesEdit = New System.Windows.Forms.MenuItem
        Me.mnuQuestionTypesDelete = New System.Windows.Forms.MenuItem
        Me.Label15 = New System.Windows.Forms.Label
        Me.TP_Sections = New Boot.UI.SimpleTabPage
        Me.SectionsDataGridView = New System.Windows.Forms.DataGridView
        Me.SectionName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NoQ = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Choice = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MaxMarks = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SelQ = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MainSection = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Q_Order = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SubHeading = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SecMarks = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ContextMenu2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuAddGroup = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDeleteGroup = New System.Windows.Forms.ToolStripMenuItem
        Me.SectionsStandardsTreeView = New System.Windows.Forms.TreeView
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.PartsComboBox = New System.Windows.Forms.ComboBox
        Me.ExamNameComboBox = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.NoSectionTextBox = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.MediumSecComboBox = New System.Windows.Forms.ComboBox
        Me.tvw_GivenSections = New System.Windows.Forms.TreeView
        Me.ContextMenu3 = New System.Windows.Forms.ContextMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.btnStart = New QuestionBank.VistaButton(Me.components)
        Me.btnSave = New QuestionBank.VistaButton(Me.components)
        Me.TP_Admin = New Boot.UI.SimpleTabPage
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Label8 = New System.Windows.Forms.Label
        Me.llblAcademicYearSave = New System.Windows.Forms.LinkLabel
        Me.txtOldUserName = New System.Windows.Forms.TextBox
        Me.dud_AcademicYear = New System.Windows.Forms.DomainUpDown
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtOldPassword = New System.Windows.Forms.TextBox
        Me.txtNewPassword = New System.Windows.Forms.TextBox
        Me.btnAdminSave = New QuestionBank.SkinButton(Me.components)
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtNewUserName = New System.Windows.Forms.TextBox
        Me.TP_Standard = New Boot.UI.SimpleTabPage
        Me.cmbBoard = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.RenleLiaToolBarButton1 = New QuestionBank.SkinButton(Me.components)
        Me.RB_Standard_Save = New QuestionBank.SkinButton(Me.components)
        Me.dg_Standard = New System.Windows.Forms.DataGrid
        Me.TP_Subject = New Boot.UI.SimpleTabPage
        Me.RenleLiaToolBarButton2 = New QuestionBank.SkinButton(Me.components)
        Me.RenleLiaToolBarButton3 = New QuestionBank.SkinButton(Me.components)
        Me.cmbSub_Standard = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.DataGrid1 = New System.Windows.Forms.DataGrid
        Me.cmbSub_Board = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TP_Chapter = New Boot.UI.SimpleTabPage
        Me.TP_Topic = New Boot.UI.SimpleTabPage
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.subject = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.id = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.SimpleTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TP_SchoolConfig.SuspendLayout()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SubjectsTabPage.SuspendLayout()
        CType(Me.SubjectsDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SubjectsContextMenuStrip.SuspendLayout()
        Me.TP_School.SuspendLayout()
        Me.TP_ExamTypes.SuspendLayout()
        Me.TP_QuestionTypes.SuspendLayout()
        Me.QuestionTypeGroupBox.SuspendLayout()
        Me.TP_Sections.SuspendLayout()
        CType(Me.SectionsDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenu2.SuspendLayout()
        Me.TP_Admin.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.TP_Standard.SuspendLayout()
        CType(Me.dg_Standard, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TP_Subject.SuspendLayout()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SimpleTabControl1
        '
        Me.SimpleTabControl1.BackColor = System.Drawing.Color.Transparent
        Me.SimpleTabControl1.BorderColor = System.Drawing.Color.Gray
        Me.SimpleTabControl1.DrawMode = Boot.UI.TabDrawMode.OwnerDrawn
        Me.SimpleTabControl1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.SimpleTabControl1.ForeColor = System.Drawing.Color.White
        Me.SimpleTabControl1.Location = New System.Drawing.Point(20, 12)
        Me.SimpleTabControl1.Name = "SimpleTabControl1"
        Me.SimpleTabControl1.SelectedIndex = 1
        Me.SimpleTabControl1.SelectedTabColor = System.Drawing.Color.LightSteelBlue
        Me.SimpleTabControl1.SelectedTabFont = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.SimpleTabControl1.Size = New System.Drawing.Size(608, 312)
        Me.SimpleTabControl1.TabColor = System.Drawing.Color.SteelBlue
        Me.SimpleTabControl1.TabGradientColor = System.Drawing.Color.Bisque
        Me.SimpleTabControl1.TabHeight = 20
        Me.SimpleTabControl1.TabIndex = 0
        Me.SimpleTabControl1.Tabs.AddRange(New Boot.UI.SimpleTabPage() {Me.TP_SchoolConfig, Me.SubjectsTabPage, Me.TP_School, Me.TP_ExamTypes, Me.TP_QuestionTypes})
        Me.SimpleTabControl1.TabsBackColor = System.Drawing.Color.Aquamarine
        Me.SimpleTabControl1.TabsLayout = Boot.UI.TabsLayout.Top
        Me.SimpleTabControl1.Text = "SimpleTabControl1"
        '
        'TP_SchoolConfig
        '
        Me.TP_SchoolConfig.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TP_SchoolConfig.BackColor = System.Drawing.Color.Transparent
        Me.TP_SchoolConfig.Controls.Add(Me.DeleteLinkLabel)
        Me.TP_SchoolConfig.Controls.Add(Me.LogoPictureBox)
        Me.TP_SchoolConfig.Controls.Add(Me.Label3)
        Me.TP_SchoolConfig.Controls.Add(Me.SaveButton)
        Me.TP_SchoolConfig.Controls.Add(Me.SchoolNameTextBox)
        Me.TP_SchoolConfig.Controls.Add(Me.BrowseButton)
        Me.TP_SchoolConfig.Controls.Add(Me.Label4)
        Me.TP_SchoolConfig.Controls.Add(Me.LogoTextBox)
        Me.TP_SchoolConfig.Location = New System.Drawing.Point(0, 0)
        Me.TP_SchoolConfig.Name = "TP_SchoolConfig"
        Me.TP_SchoolConfig.Size = New System.Drawing.Size(606, 285)
        Me.TP_SchoolConfig.TabIndex = 9
        Me.TP_SchoolConfig.Text = "School"
        '
        'DeleteLinkLabel
        '
        Me.DeleteLinkLabel.AutoSize = True
        Me.DeleteLinkLabel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeleteLinkLabel.Location = New System.Drawing.Point(357, 122)
        Me.DeleteLinkLabel.Name = "DeleteLinkLabel"
        Me.DeleteLinkLabel.Size = New System.Drawing.Size(38, 16)
        Me.DeleteLinkLabel.TabIndex = 77
        Me.DeleteLinkLabel.TabStop = True
        Me.DeleteLinkLabel.Text = "Clear"
        '
        'LogoPictureBox
        '
        Me.LogoPictureBox.Location = New System.Drawing.Point(360, 52)
        Me.LogoPictureBox.Name = "LogoPictureBox"
        Me.LogoPictureBox.Size = New System.Drawing.Size(100, 67)
        Me.LogoPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.LogoPictureBox.TabIndex = 76
        Me.LogoPictureBox.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(17, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(86, 13)
        Me.Label3.TabIndex = 70
        Me.Label3.Text = "School Name:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SaveButton
        '
        Me.SaveButton.FlatAppearance.BorderSize = 0
        Me.SaveButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SaveButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SaveButton.ForeColor = System.Drawing.Color.Black
        Me.SaveButton.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.SaveButton.Location = New System.Drawing.Point(109, 93)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(60, 23)
        Me.SaveButton.TabIndex = 75
        Me.SaveButton.Text = "Save"
        '
        'SchoolNameTextBox
        '
        Me.SchoolNameTextBox.Location = New System.Drawing.Point(109, 22)
        Me.SchoolNameTextBox.Name = "SchoolNameTextBox"
        Me.SchoolNameTextBox.Size = New System.Drawing.Size(231, 20)
        Me.SchoolNameTextBox.TabIndex = 71
        '
        'BrowseButton
        '
        Me.BrowseButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BrowseButton.ForeColor = System.Drawing.Color.Black
        Me.BrowseButton.Location = New System.Drawing.Point(313, 51)
        Me.BrowseButton.Name = "BrowseButton"
        Me.BrowseButton.Size = New System.Drawing.Size(27, 22)
        Me.BrowseButton.TabIndex = 74
        Me.BrowseButton.Text = "..."
        Me.BrowseButton.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(17, 55)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 13)
        Me.Label4.TabIndex = 72
        Me.Label4.Text = "Logo:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LogoTextBox
        '
        Me.LogoTextBox.Location = New System.Drawing.Point(109, 52)
        Me.LogoTextBox.Name = "LogoTextBox"
        Me.LogoTextBox.Size = New System.Drawing.Size(198, 20)
        Me.LogoTextBox.TabIndex = 73
        '
        'SubjectsTabPage
        '
        Me.SubjectsTabPage.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SubjectsTabPage.BackColor = System.Drawing.Color.Transparent
        Me.SubjectsTabPage.Controls.Add(Me.SubjectsDataGridView)
        Me.SubjectsTabPage.Controls.Add(Me.ClearButton)
        Me.SubjectsTabPage.Controls.Add(Me.Label20)
        Me.SubjectsTabPage.Controls.Add(Me.SubjectSaveButton)
        Me.SubjectsTabPage.Controls.Add(Me.SubjectTextBox)
        Me.SubjectsTabPage.Location = New System.Drawing.Point(0, 0)
        Me.SubjectsTabPage.Name = "SubjectsTabPage"
        Me.SubjectsTabPage.Size = New System.Drawing.Size(606, 285)
        Me.SubjectsTabPage.TabIndex = 10
        Me.SubjectsTabPage.Text = "Subjects"
        '
        'SubjectsDataGridView
        '
        Me.SubjectsDataGridView.AllowUserToAddRows = False
        Me.SubjectsDataGridView.AllowUserToDeleteRows = False
        Me.SubjectsDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.SubjectsDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.subject, Me.id})
        Me.SubjectsDataGridView.ContextMenuStrip = Me.SubjectsContextMenuStrip
        Me.SubjectsDataGridView.Location = New System.Drawing.Point(281, 15)
        Me.SubjectsDataGridView.Name = "SubjectsDataGridView"
        Me.SubjectsDataGridView.ReadOnly = True
        Me.SubjectsDataGridView.Size = New System.Drawing.Size(297, 262)
        Me.SubjectsDataGridView.TabIndex = 78
        '
        'SubjectsContextMenuStrip
        '
        Me.SubjectsContextMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.editToolStripMenuItem, Me.deleteToolStripMenuItem1})
        Me.SubjectsContextMenuStrip.Name = "SubjectsContextMenuStrip"
        Me.SubjectsContextMenuStrip.Size = New System.Drawing.Size(108, 48)
        '
        'editToolStripMenuItem
        '
        Me.editToolStripMenuItem.Name = "editToolStripMenuItem"
        Me.editToolStripMenuItem.Size = New System.Drawing.Size(107, 22)
        Me.editToolStripMenuItem.Text = "Edit"
        '
        'deleteToolStripMenuItem1
        '
        Me.deleteToolStripMenuItem1.Name = "deleteToolStripMenuItem1"
        Me.deleteToolStripMenuItem1.Size = New System.Drawing.Size(107, 22)
        Me.deleteToolStripMenuItem1.Text = "Delete"
        '
        'ClearButton
        '
        Me.ClearButton.FlatAppearance.BorderSize = 0
        Me.ClearButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ClearButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ClearButton.ForeColor = System.Drawing.Color.Black
        Me.ClearButton.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ClearButton.Location = New System.Drawing.Point(155, 49)
        Me.ClearButton.Name = "ClearButton"
        Me.ClearButton.Size = New System.Drawing.Size(67, 23)
        Me.ClearButton.TabIndex = 77
        Me.ClearButton.Text = "Clear"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(17, 18)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(54, 13)
        Me.Label20.TabIndex = 72
        Me.Label20.Text = "Subject:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SubjectSaveButton
        '
        Me.SubjectSaveButton.FlatAppearance.BorderSize = 0
        Me.SubjectSaveButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SubjectSaveButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SubjectSaveButton.ForeColor = System.Drawing.Color.Black
        Me.SubjectSaveButton.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.SubjectSaveButton.Location = New System.Drawing.Point(77, 49)
        Me.SubjectSaveButton.Name = "SubjectSaveButton"
        Me.SubjectSaveButton.Size = New System.Drawing.Size(67, 23)
        Me.SubjectSaveButton.TabIndex = 76
        Me.SubjectSaveButton.Text = "Save"
        '
        'SubjectTextBox
        '
        Me.SubjectTextBox.Location = New System.Drawing.Point(77, 15)
        Me.SubjectTextBox.Name = "SubjectTextBox"
        Me.SubjectTextBox.Size = New System.Drawing.Size(181, 20)
        Me.SubjectTextBox.TabIndex = 73
        '
        'TP_School
        '
        Me.TP_School.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TP_School.BackColor = System.Drawing.Color.Transparent
        Me.TP_School.Controls.Add(Me.llblSch_ConfigEdit)
        Me.TP_School.Controls.Add(Me.MoveDownButton)
        Me.TP_School.Controls.Add(Me.llblSchConfigAdd)
        Me.TP_School.Controls.Add(Me.MoveUpButton)
        Me.TP_School.Controls.Add(Me.TreeView1)
        Me.TP_School.Controls.Add(Me.AddMediumLinkLabel)
        Me.TP_School.Controls.Add(Me.llblSch_ConfigDel)
        Me.TP_School.Location = New System.Drawing.Point(0, 0)
        Me.TP_School.Name = "TP_School"
        Me.TP_School.Size = New System.Drawing.Size(1418, 655)
        Me.TP_School.TabIndex = 0
        Me.TP_School.Text = "Explorer"
        '
        'llblSch_ConfigEdit
        '
        Me.llblSch_ConfigEdit.Location = New System.Drawing.Point(92, 5)
        Me.llblSch_ConfigEdit.Name = "llblSch_ConfigEdit"
        Me.llblSch_ConfigEdit.Size = New System.Drawing.Size(79, 16)
        Me.llblSch_ConfigEdit.TabIndex = 68
        Me.llblSch_ConfigEdit.TabStop = True
        Me.llblSch_ConfigEdit.Text = "Edit Standard"
        Me.llblSch_ConfigEdit.Visible = False
        '
        'MoveDownButton
        '
        Me.MoveDownButton.FlatAppearance.BorderSize = 0
        Me.MoveDownButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MoveDownButton.ForeColor = System.Drawing.Color.Black
        Me.MoveDownButton.Image = My.Resources.Resources.down
        Me.MoveDownButton.Location = New System.Drawing.Point(347, 233)
        Me.MoveDownButton.Name = "MoveDownButton"
        Me.MoveDownButton.Size = New System.Drawing.Size(32, 36)
        Me.MoveDownButton.TabIndex = 67
        Me.MoveDownButton.UseVisualStyleBackColor = True
        Me.MoveDownButton.Visible = False
        '
        'llblSchConfigAdd
        '
        Me.llblSchConfigAdd.Location = New System.Drawing.Point(5, 5)
        Me.llblSchConfigAdd.Name = "llblSchConfigAdd"
        Me.llblSchConfigAdd.Size = New System.Drawing.Size(74, 16)
        Me.llblSchConfigAdd.TabIndex = 63
        Me.llblSchConfigAdd.TabStop = True
        Me.llblSchConfigAdd.Text = "Add Standard"
        Me.llblSchConfigAdd.Visible = False
        '
        'MoveUpButton
        '
        Me.MoveUpButton.FlatAppearance.BorderSize = 0
        Me.MoveUpButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MoveUpButton.ForeColor = System.Drawing.Color.Black
        Me.MoveUpButton.Image = My.Resources.Resources.up
        Me.MoveUpButton.Location = New System.Drawing.Point(347, 195)
        Me.MoveUpButton.Name = "MoveUpButton"
        Me.MoveUpButton.Size = New System.Drawing.Size(32, 32)
        Me.MoveUpButton.TabIndex = 66
        Me.MoveUpButton.UseVisualStyleBackColor = True
        Me.MoveUpButton.Visible = False
        '
        'TreeView1
        '
        Me.TreeView1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TreeView1.ContextMenu = Me.ContextMenu1
        Me.TreeView1.Location = New System.Drawing.Point(5, 21)
        Me.TreeView1.Name = "TreeView1"
        TreeNode1.Name = ""
        TreeNode1.Text = "S.S.C"
        TreeNode2.Name = ""
        TreeNode2.Text = "C.B.S.E"
        TreeNode3.Name = ""
        TreeNode3.Text = "I.C.S.E"
        Me.TreeView1.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode1, TreeNode2, TreeNode3})
        Me.TreeView1.Size = New System.Drawing.Size(336, 248)
        Me.TreeView1.TabIndex = 62
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuStandard, Me.mnuSubject, Me.mnuChapter, Me.mnuLesson, Me.mnuStandardDel, Me.mnuSubjectDel, Me.mnuChapterDel, Me.mnuTopicDel, Me.MenuItem2, Me.mnuStandardEdit, Me.mnuSubjectEdit, Me.mnuChapterEdit, Me.mnuTopicEdit})
        '
        'mnuStandard
        '
        Me.mnuStandard.Index = 0
        Me.mnuStandard.Text = "Add Standard"
        Me.mnuStandard.Visible = False
        '
        'mnuSubject
        '
        Me.mnuSubject.Index = 1
        Me.mnuSubject.Text = "Add Subject"
        Me.mnuSubject.Visible = False
        '
        'mnuChapter
        '
        Me.mnuChapter.Index = 2
        Me.mnuChapter.Text = "Add Chapter"
        Me.mnuChapter.Visible = False
        '
        'mnuLesson
        '
        Me.mnuLesson.Index = 3
        Me.mnuLesson.Text = "Add Topic"
        Me.mnuLesson.Visible = False
        '
        'mnuStandardDel
        '
        Me.mnuStandardDel.Index = 4
        Me.mnuStandardDel.Text = "Delete Standard"
        Me.mnuStandardDel.Visible = False
        '
        'mnuSubjectDel
        '
        Me.mnuSubjectDel.Index = 5
        Me.mnuSubjectDel.Text = "Delete Subject"
        Me.mnuSubjectDel.Visible = False
        '
        'mnuChapterDel
        '
        Me.mnuChapterDel.Index = 6
        Me.mnuChapterDel.Text = "Delete Chapter"
        Me.mnuChapterDel.Visible = False
        '
        'mnuTopicDel
        '
        Me.mnuTopicDel.Index = 7
        Me.mnuTopicDel.Text = "Delete Topic"
        Me.mnuTopicDel.Visible = False
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 8
        Me.MenuItem2.Text = "Delete Medium"
        Me.MenuItem2.Visible = False
        '
        'mnuStandardEdit
        '
        Me.mnuStandardEdit.Index = 9
        Me.mnuStandardEdit.Text = "Edit Standard"
        Me.mnuStandardEdit.Visible = False
        '
        'mnuSubjectEdit
        '
        Me.mnuSubjectEdit.Index = 10
        Me.mnuSubjectEdit.Text = "Edit Subject"
        Me.mnuSubjectEdit.Visible = False
        '
        'mnuChapterEdit
        '
        Me.mnuChapterEdit.Index = 11
        Me.mnuChapterEdit.Text = "Edit Chapter"
        Me.mnuChapterEdit.Visible = False
        '
        'mnuTopicEdit
        '
        Me.mnuTopicEdit.Index = 12
        Me.mnuTopicEdit.Text = "Edit Topic"
        Me.mnuTopicEdit.Visible = False
        '
        'AddMediumLinkLabel
        '
        Me.AddMediumLinkLabel.Location = New System.Drawing.Point(279, 5)
        Me.AddMediumLinkLabel.Name = "AddMediumLinkLabel"
        Me.AddMediumLinkLabel.Size = New System.Drawing.Size(74, 16)
        Me.AddMediumLinkLabel.TabIndex = 65
        Me.AddMediumLinkLabel.TabStop = True
        Me.AddMediumLinkLabel.Text = "Add Category"
        '
        'llblSch_ConfigDel
        '
        Me.llblSch_ConfigDel.Location = New System.Drawing.Point(179, 5)
        Me.llblSch_ConfigDel.Name = "llblSch_ConfigDel"
        Me.llblSch_ConfigDel.Size = New System.Drawing.Size(88, 16)
        Me.llblSch_ConfigDel.TabIndex = 64
        Me.llblSch_ConfigDel.TabStop = True
        Me.llblSch_ConfigDel.Text = "Delete Standard"
        Me.llblSch_ConfigDel.Visible = False
        '
        'TP_ExamTypes
        '
        Me.TP_ExamTypes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TP_ExamTypes.BackColor = System.Drawing.Color.Transparent
        Me.TP_ExamTypes.Controls.Add(Me.ExamTypeEditLinkLabel)
        Me.TP_ExamTypes.Controls.Add(Me.tvw_ExamTypes)
        Me.TP_ExamTypes.Controls.Add(Me.llblExamTypeAdd)
        Me.TP_ExamTypes.Controls.Add(Me.llblExamTypeDelete)
        Me.TP_ExamTypes.Location = New System.Drawing.Point(0, 0)
        Me.TP_ExamTypes.Name = "TP_ExamTypes"
        Me.TP_ExamTypes.Size = New System.Drawing.Size(1824, 840)
        Me.TP_ExamTypes.TabIndex = 6
        Me.TP_ExamTypes.Text = "Exam Types"
        '
        'ExamTypeEditLinkLabel
        '
        Me.ExamTypeEditLinkLabel.Location = New System.Drawing.Point(266, 8)
        Me.ExamTypeEditLinkLabel.Name = "ExamTypeEditLinkLabel"
        Me.ExamTypeEditLinkLabel.Size = New System.Drawing.Size(32, 16)
        Me.ExamTypeEditLinkLabel.TabIndex = 75
        Me.ExamTypeEditLinkLabel.TabStop = True
        Me.ExamTypeEditLinkLabel.Text = "Edit"
        '
        'tvw_ExamTypes
        '
        Me.tvw_ExamTypes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tvw_ExamTypes.ContextMenu = Me.CM_ExamTypes
        Me.tvw_ExamTypes.Location = New System.Drawing.Point(11, 24)
        Me.tvw_ExamTypes.Name = "tvw_ExamTypes"
        Me.tvw_ExamTypes.Size = New System.Drawing.Size(336, 248)
        Me.tvw_ExamTypes.TabIndex = 72
        '
        'CM_ExamTypes
        '
        Me.CM_ExamTypes.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuExamTypeAdd, Me.mnuExamTypeEdit, Me.mnuExamTypeDelete})
        '
        'mnuExamTypeAdd
        '
        Me.mnuExamTypeAdd.Index = 0
        Me.mnuExamTypeAdd.Text = "Add"
        '
        'mnuExamTypeEdit
        '
        Me.mnuExamTypeEdit.Index = 1
        Me.mnuExamTypeEdit.Text = "Edit"
        '
        'mnuExamTypeDelete
        '
        Me.mnuExamTypeDelete.Index = 2
        Me.mnuExamTypeDelete.Text = "Delete"
        '
        'llblExamTypeAdd
        '
        Me.llblExamTypeAdd.Location = New System.Drawing.Point(228, 8)
        Me.llblExamTypeAdd.Name = "llblExamTypeAdd"
        Me.llblExamTypeAdd.Size = New System.Drawing.Size(32, 16)
        Me.llblExamTypeAdd.TabIndex = 73
        Me.llblExamTypeAdd.TabStop = True
        Me.llblExamTypeAdd.Text = "Add"
        '
        'llblExamTypeDelete
        '
        Me.llblExamTypeDelete.Location = New System.Drawing.Point(307, 8)
        Me.llblExamTypeDelete.Name = "llblExamTypeDelete"
        Me.llblExamTypeDelete.Size = New System.Drawing.Size(40, 16)
        Me.llblExamTypeDelete.TabIndex = 74
        Me.llblExamTypeDelete.TabStop = True
        Me.llblExamTypeDelete.Text = "Delete"
        '
        'TP_QuestionTypes
        '
        Me.TP_QuestionTypes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TP_QuestionTypes.BackColor = System.Drawing.Color.Transparent
        Me.TP_QuestionTypes.Controls.Add(Me.EditLinkLabel)
        Me.TP_QuestionTypes.Controls.Add(Me.QuestionTypeGroupBox)
        Me.TP_QuestionTypes.Controls.Add(Me.Label16)
        Me.TP_QuestionTypes.Controls.Add(Me.llblQTypeAdd)
        Me.TP_QuestionTypes.Controls.Add(Me.QTMediumComboBox)
        Me.TP_QuestionTypes.Controls.Add(Me.llblQTypeDelete)
        Me.TP_QuestionTypes.Controls.Add(Me.SubjectComboBox)
        Me.TP_QuestionTypes.Controls.Add(Me.tvw_QuestionTypes)
        Me.TP_QuestionTypes.Controls.Add(Me.Label15)
        Me.TP_QuestionTypes.Location = New System.Drawing.Point(0, 0)
        Me.TP_QuestionTypes.Name = "TP_QuestionTypes"
        Me.TP_QuestionTypes.Size = New System.Drawing.Size(1824, 840)
        Me.TP_QuestionTypes.TabIndex = 7
        Me.TP_QuestionTypes.Text = "Question Types"
        '
        'EditLinkLabel
        '
        Me.EditLinkLabel.Location = New System.Drawing.Point(275, 42)
        Me.EditLinkLabel.Name = "EditLinkLabel"
        Me.EditLinkLabel.Size = New System.Drawing.Size(32, 14)
        Me.EditLinkLabel.TabIndex = 82
        Me.EditLinkLabel.TabStop = True
        Me.EditLinkLabel.Text = "Edit"
        '
        'QuestionTypeGroupBox
        '
        Me.QuestionTypeGroupBox.Controls.Add(Me.SaveQTypeButton)
        Me.QuestionTypeGroupBox.Controls.Add(Me.AnswerTypeComboBox)
        Me.QuestionTypeGroupBox.Controls.Add(Me.Label19)
        Me.QuestionTypeGroupBox.Controls.Add(Me.QuestionTypeTextBox)
        Me.QuestionTypeGroupBox.Controls.Add(Me.Label18)
        Me.QuestionTypeGroupBox.Location = New System.Drawing.Point(367, 61)
        Me.QuestionTypeGroupBox.Name = "QuestionTypeGroupBox"
        Me.QuestionTypeGroupBox.Size = New System.Drawing.Size(232, 128)
        Me.QuestionTypeGroupBox.TabIndex = 81
        Me.QuestionTypeGroupBox.TabStop = False
        Me.QuestionTypeGroupBox.Text = "Add Question Type"
        Me.QuestionTypeGroupBox.Visible = False
        '
        'SaveQTypeButton
        '
        Me.SaveQTypeButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SaveQTypeButton.ForeColor = System.Drawing.Color.Black
        Me.SaveQTypeButton.Location = New System.Drawing.Point(102, 92)
        Me.SaveQTypeButton.Name = "SaveQTypeButton"
        Me.SaveQTypeButton.Size = New System.Drawing.Size(51, 23)
        Me.SaveQTypeButton.TabIndex = 82
        Me.SaveQTypeButton.Text = "Save"
        Me.SaveQTypeButton.UseVisualStyleBackColor = True
        '
        'AnswerTypeComboBox
        '
        Me.AnswerTypeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AnswerTypeComboBox.Items.AddRange(New Object() {"Multiple", "Normal"})
        Me.AnswerTypeComboBox.Location = New System.Drawing.Point(102, 55)
        Me.AnswerTypeComboBox.Name = "AnswerTypeComboBox"
        Me.AnswerTypeComboBox.Size = New System.Drawing.Size(124, 21)
        Me.AnswerTypeComboBox.TabIndex = 81
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(6, 58)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(83, 13)
        Me.Label19.TabIndex = 2
        Me.Label19.Text = "Answer Type:"
        '
        'QuestionTypeTextBox
        '
        Me.QuestionTypeTextBox.Location = New System.Drawing.Point(102, 21)
        Me.QuestionTypeTextBox.Name = "QuestionTypeTextBox"
        Me.QuestionTypeTextBox.Size = New System.Drawing.Size(124, 20)
        Me.QuestionTypeTextBox.TabIndex = 1
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(6, 24)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(91, 13)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Question Type:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(15, 18)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(61, 13)
        Me.Label16.TabIndex = 79
        Me.Label16.Text = "Category:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'llblQTypeAdd
        '
        Me.llblQTypeAdd.Location = New System.Drawing.Point(237, 42)
        Me.llblQTypeAdd.Name = "llblQTypeAdd"
        Me.llblQTypeAdd.Size = New System.Drawing.Size(32, 16)
        Me.llblQTypeAdd.TabIndex = 75
        Me.llblQTypeAdd.TabStop = True
        Me.llblQTypeAdd.Text = "Add"
        '
        'QTMediumComboBox
        '
        Me.QTMediumComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.QTMediumComboBox.Location = New System.Drawing.Point(75, 14)
        Me.QTMediumComboBox.Name = "QTMediumComboBox"
        Me.QTMediumComboBox.Size = New System.Drawing.Size(98, 21)
        Me.QTMediumComboBox.TabIndex = 80
        '
        'llblQTypeDelete
        '
        Me.llblQTypeDelete.Location = New System.Drawing.Point(312, 42)
        Me.llblQTypeDelete.Name = "llblQTypeDelete"
        Me.llblQTypeDelete.Size = New System.Drawing.Size(40, 16)
        Me.llblQTypeDelete.TabIndex = 76
        Me.llblQTypeDelete.TabStop = True
        Me.llblQTypeDelete.Text = "Delete"
        '
        'SubjectComboBox
        '
        Me.SubjectComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SubjectComboBox.Location = New System.Drawing.Point(239, 15)
        Me.SubjectComboBox.Name = "SubjectComboBox"
        Me.SubjectComboBox.Size = New System.Drawing.Size(227, 21)
        Me.SubjectComboBox.TabIndex = 78
        '
        'tvw_QuestionTypes
        '
        Me.tvw_QuestionTypes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tvw_QuestionTypes.ContextMenu = Me.CM_QuestionTypes
        Me.tvw_QuestionTypes.Location = New System.Drawing.Point(16, 61)
        Me.tvw_QuestionTypes.Name = "tvw_QuestionTypes"
        Me.tvw_QuestionTypes.Size = New System.Drawing.Size(336, 217)
        Me.tvw_QuestionTypes.TabIndex = 74
        '
        'CM_QuestionTypes
        '
        Me.CM_QuestionTypes.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuQuestionTypesAdd, Me.mnuQuestionTypesEdit, Me.mnuQuestionTypesDelete})
        '
        'mnuQuestionTypesAdd
        '
        Me.mnuQuestionTypesAdd.Index = 0
        Me.mnuQuestionTypesAdd.Text = "Add"
        '
        'mnuQuestionTypesEdit
        '
        Me.mnuQuestionTypesEdit.Index = 1
        Me.mnuQuestionTypesEdit.Text = "Edit"
        '
        'mnuQuestionTypesDelete
        '
        Me.mnuQuestionTypesDelete.Index = 2
        Me.mnuQuestionTypesDelete.Text = "Delete"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(179, 18)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(54, 13)
        Me.Label15.TabIndex = 77
        Me.Label15.Text = "Subject:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TP_Sections
        '
        Me.TP_Sections.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TP_Sections.BackColor = System.Drawing.Color.Transparent
        Me.TP_Sections.Controls.Add(Me.SectionsDataGridView)
        Me.TP_Sections.Controls.Add(Me.SectionsStandardsTreeView)
        Me.TP_Sections.Controls.Add(Me.Label5)
        Me.TP_Sections.Controls.Add(Me.Label17)
        Me.TP_Sections.Controls.Add(Me.Label10)
        Me.TP_Sections.Controls.Add(Me.PartsComboBox)
        Me.TP_Sections.Controls.Add(Me.ExamNameComboBox)
        Me.TP_Sections.Controls.Add(Me.Label6)
        Me.TP_Sections.Controls.Add(Me.NoSectionTextBox)
        Me.TP_Sections.Controls.Add(Me.Label7)
        Me.TP_Sections.Controls.Add(Me.MediumSecComboBox)
        Me.TP_Sections.Controls.Add(Me.tvw_GivenSections)
        Me.TP_Sections.Controls.Add(Me.btnStart)
        Me.TP_Sections.Controls.Add(Me.btnSave)
        Me.TP_Sections.Location = New System.Drawing.Point(0, 0)
        Me.TP_Sections.Name = "TP_Sections"
        Me.TP_Sections.Size = New System.Drawing.Size(606, 285)
        Me.TP_Sections.TabIndex = 8
        Me.TP_Sections.Text = "Sections"
        '
        'SectionsDataGridView
        '
        Me.SectionsDataGridView.AllowUserToAddRows = False
        Me.SectionsDataGridView.AllowUserToDeleteRows = False
        Me.SectionsDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.SectionsDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SectionName, Me.NoQ, Me.Choice, Me.MaxMarks, Me.SelQ, Me.MainSection, Me.Q_Order, Me.SubHeading, Me.SecMarks})
        Me.SectionsDataGridView.ContextMenuStrip = Me.ContextMenu2
        Me.SectionsDataGridView.Location = New System.Drawing.Point(6, 54)
        Me.SectionsDataGridView.Name = "SectionsDataGridView"
        Me.SectionsDataGridView.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Black
        Me.SectionsDataGridView.Size = New System.Drawing.Size(592, 106)
        Me.SectionsDataGridView.TabIndex = 85
        '
        'SectionName
        '
        Me.SectionName.DataPropertyName = "SectionName"
        Me.SectionName.HeaderText = "Name"
        Me.SectionName.Name = "SectionName"
        '
        'NoQ
        '
        Me.NoQ.DataPropertyName = "NoQ"
        Me.NoQ.HeaderText = "No of Q"
        Me.NoQ.Name = "NoQ"
        Me.NoQ.Width = 70
        '
        'Choice
        '
        Me.Choice.DataPropertyName = "Choice"
        Me.Choice.HeaderText = "Choice"
        Me.Choice.Name = "Choice"
        Me.Choice.Width = 50
        '
        'MaxMarks
        '
        Me.MaxMarks.DataPropertyName = "MaxMarks"
        Me.MaxMarks.HeaderText = "Max.Marks"
        Me.MaxMarks.Name = "MaxMarks"
        Me.MaxMarks.Width = 70
        '
        'SelQ
        '
        Me.SelQ.DataPropertyName = "SelQ"
        Me.SelQ.HeaderText = "SelQ"
        Me.SelQ.Name = "SelQ"
        Me.SelQ.Visible = False
        Me.SelQ.Width = 50
        '
        'MainSection
        '
        Me.MainSection.DataPropertyName = "MainSection"
        Me.MainSection.HeaderText = "Main Section"
        Me.MainSection.Name = "MainSection"
        Me.MainSection.Visible = False
        '
        'Q_Order
        '
        Me.Q_Order.DataPropertyName = "Q_Order"
        Me.Q_Order.HeaderText = "Q_Order"
        Me.Q_Order.Name = "Q_Order"
        Me.Q_Order.Visible = False
        Me.Q_Order.Width = 50
        '
        'SubHeading
        '
        Me.SubHeading.DataPropertyName = "SubHeading"
        Me.SubHeading.HeaderText = "Sub Heading"
        Me.SubHeading.Name = "SubHeading"
        Me.SubHeading.Width = 170
        '
        'SecMarks
        '
        Me.SecMarks.DataPropertyName = "SecMarks"
        Me.SecMarks.HeaderText = "Sec.Marks"
        Me.SecMarks.Name = "SecMarks"
        Me.SecMarks.Width = 70
        '
        'ContextMenu2
        '
        Me.ContextMenu2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAddGroup, Me.mnuDeleteGroup})
        Me.ContextMenu2.Name = "ContextMenu2"
        Me.ContextMenu2.Size = New System.Drawing.Size(144, 48)
        '
        'mnuAddGroup
        '
        Me.mnuAddGroup.Name = "mnuAddGroup"
        Me.mnuAddGroup.Size = New System.Drawing.Size(143, 22)
        Me.mnuAddGroup.Text = "Add Groups"
        '
        'mnuDeleteGroup
        '
        Me.mnuDeleteGroup.Name = "mnuDeleteGroup"
        Me.mnuDeleteGroup.Size = New System.Drawing.Size(143, 22)
        Me.mnuDeleteGroup.Text = "Delete Group"
        '
        'SectionsStandardsTreeView
        '
        Me.SectionsStandardsTreeView.CheckBoxes = True
        Me.SectionsStandardsTreeView.LineColor = System.Drawing.Color.Empty
        Me.SectionsStandardsTreeView.Location = New System.Drawing.Point(6, 167)
        Me.SectionsStandardsTreeView.Name = "SectionsStandardsTreeView"
        Me.SectionsStandardsTreeView.Size = New System.Drawing.Size(186, 110)
        Me.SectionsStandardsTreeView.TabIndex = 84
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Gray
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label5.Location = New System.Drawing.Point(6, 6)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(138, 21)
        Me.Label5.TabIndex = 68
        Me.Label5.Text = "Category:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Gray
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label17.Location = New System.Drawing.Point(284, 6)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(95, 21)
        Me.Label17.TabIndex = 82
        Me.Label17.Text = "Parts:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Gray
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label10.Location = New System.Drawing.Point(385, 7)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(59, 20)
        Me.Label10.TabIndex = 72
        Me.Label10.Text = "No Sec:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PartsComboBox
        '
        Me.PartsComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PartsComboBox.Items.AddRange(New Object() {"Part A", "Part B", "Part A and B"})
        Me.PartsComboBox.Location = New System.Drawing.Point(284, 26)
        Me.PartsComboBox.Name = "PartsComboBox"
        Me.PartsComboBox.Size = New System.Drawing.Size(95, 21)
        Me.PartsComboBox.TabIndex = 83
        '
        'ExamNameComboBox
        '
        Me.ExamNameComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ExamNameComboBox.Location = New System.Drawing.Point(150, 27)
        Me.ExamNameComboBox.Name = "ExamNameComboBox"
        Me.ExamNameComboBox.Size = New System.Drawing.Size(128, 21)
        Me.ExamNameComboBox.TabIndex = 71
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Gray
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label6.Location = New System.Drawing.Point(150, 7)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(128, 21)
        Me.Label6.TabIndex = 70
        Me.Label6.Text = "Name of Exam:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NoSectionTextBox
        '
        Me.NoSectionTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NoSectionTextBox.Location = New System.Drawing.Point(385, 26)
        Me.NoSectionTextBox.MaxLength = 2
        Me.NoSectionTextBox.Name = "NoSectionTextBox"
        Me.NoSectionTextBox.Size = New System.Drawing.Size(59, 20)
        Me.NoSectionTextBox.TabIndex = 73
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Gray
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label7.Location = New System.Drawing.Point(350, 167)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(248, 21)
        Me.Label7.TabIndex = 78
        Me.Label7.Text = "Given Subjects"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MediumSecComboBox
        '
        Me.MediumSecComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MediumSecComboBox.Location = New System.Drawing.Point(6, 26)
        Me.MediumSecComboBox.Name = "MediumSecComboBox"
        Me.MediumSecComboBox.Size = New System.Drawing.Size(138, 21)
        Me.MediumSecComboBox.TabIndex = 69
        '
        'tvw_GivenSections
        '
        Me.tvw_GivenSections.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tvw_GivenSections.ContextMenu = Me.ContextMenu3
        Me.tvw_GivenSections.LineColor = System.Drawing.Color.Empty
        Me.tvw_GivenSections.Location = New System.Drawing.Point(350, 187)
        Me.tvw_GivenSections.Name = "tvw_GivenSections"
        Me.tvw_GivenSections.Size = New System.Drawing.Size(248, 90)
        Me.tvw_GivenSections.TabIndex = 77
        '
        'ContextMenu3
        '
        Me.ContextMenu3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = "Delete"
        '
        'btnStart
        '
        Me.btnStart.FlatAppearance.BorderSize = 0
        Me.btnStart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnStart.ForeColor = System.Drawing.Color.Black
        Me.btnStart.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnStart.Location = New System.Drawing.Point(450, 23)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(60, 23)
        Me.btnStart.TabIndex = 74
        Me.btnStart.Text = "Show"
        '
        'btnSave
        '
        Me.btnSave.FlatAppearance.BorderSize = 0
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ForeColor = System.Drawing.Color.Black
        Me.btnSave.Location = New System.Drawing.Point(198, 254)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(56, 23)
        Me.btnSave.TabIndex = 75
        Me.btnSave.Text = "Save"
        '
        'TP_Admin
        '
        Me.TP_Admin.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TP_Admin.BackColor = System.Drawing.Color.Transparent
        Me.TP_Admin.Controls.Add(Me.Panel5)
        Me.TP_Admin.Location = New System.Drawing.Point(0, 0)
        Me.TP_Admin.Name = "TP_Admin"
        Me.TP_Admin.Size = New System.Drawing.Size(606, 285)
        Me.TP_Admin.TabIndex = 9
        Me.TP_Admin.Text = "Admin"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel5.Controls.Add(Me.Label8)
        Me.Panel5.Controls.Add(Me.llblAcademicYearSave)
        Me.Panel5.Controls.Add(Me.txtOldUserName)
        Me.Panel5.Controls.Add(Me.dud_AcademicYear)
        Me.Panel5.Controls.Add(Me.Label11)
        Me.Panel5.Controls.Add(Me.Label14)
        Me.Panel5.Controls.Add(Me.txtOldPassword)
        Me.Panel5.Controls.Add(Me.txtNewPassword)
        Me.Panel5.Controls.Add(Me.btnAdminSave)
        Me.Panel5.Controls.Add(Me.Label12)
        Me.Panel5.Controls.Add(Me.Label13)
        Me.Panel5.Controls.Add(Me.txtNewUserName)
        Me.Panel5.Location = New System.Drawing.Point(-1, -2)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(608, 288)
        Me.Panel5.TabIndex = 85
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Gray
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label8.Location = New System.Drawing.Point(14, 14)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(96, 20)
        Me.Label8.TabIndex = 71
        Me.Label8.Text = "Old User Name:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'llblAcademicYearSave
        '
        Me.llblAcademicYearSave.Location = New System.Drawing.Point(254, 220)
        Me.llblAcademicYearSave.Name = "llblAcademicYearSave"
        Me.llblAcademicYearSave.Size = New System.Drawing.Size(32, 16)
        Me.llblAcademicYearSave.TabIndex = 84
        Me.llblAcademicYearSave.TabStop = True
        Me.llblAcademicYearSave.Text = "Save"
        '
        'txtOldUserName
        '
        Me.txtOldUserName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOldUserName.Location = New System.Drawing.Point(109, 14)
        Me.txtOldUserName.MaxLength = 20
        Me.txtOldUserName.Name = "txtOldUserName"
        Me.txtOldUserName.Size = New System.Drawing.Size(136, 20)
        Me.txtOldUserName.TabIndex = 74
        '
        'dud_AcademicYear
        '
        Me.dud_AcademicYear.BackColor = System.Drawing.Color.White
        Me.dud_AcademicYear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.dud_AcademicYear.Items.Add("2000-01")
        Me.dud_AcademicYear.Items.Add("2001-02")
        Me.dud_AcademicYear.Items.Add("2002-03")
        Me.dud_AcademicYear.Items.Add("2003-04")
        Me.dud_AcademicYear.Items.Add("2004-05")
        Me.dud_AcademicYear.Items.Add("2005-06")
        Me.dud_AcademicYear.Items.Add("2006-07")
        Me.dud_AcademicYear.Items.Add("2007-08")
        Me.dud_AcademicYear.Items.Add("2008-09")
        Me.dud_AcademicYear.Items.Add("2009-10")
        Me.dud_AcademicYear.Items.Add("2010-11")
        Me.dud_AcademicYear.Items.Add("2011-12")
        Me.dud_AcademicYear.Items.Add("2012-13")
        Me.dud_AcademicYear.Items.Add("2013-14")
        Me.dud_AcademicYear.Items.Add("2014-15")
        Me.dud_AcademicYear.Items.Add("2015-16")
        Me.dud_AcademicYear.Items.Add("2016-17")
        Me.dud_AcademicYear.Items.Add("2017-18")
        Me.dud_AcademicYear.Items.Add("2018-19")
        Me.dud_AcademicYear.Items.Add("2019-20")
        Me.dud_AcademicYear.Items.Add("2020-21")
        Me.dud_AcademicYear.Items.Add("2021-22")
        Me.dud_AcademicYear.Items.Add("2022-23")
        Me.dud_AcademicYear.Items.Add("2023-24")
        Me.dud_AcademicYear.Items.Add("2024-25")
        Me.dud_AcademicYear.Items.Add("2025-26")
        Me.dud_AcademicYear.Items.Add("2026-27")
        Me.dud_AcademicYear.Items.Add("2027-28")
        Me.dud_AcademicYear.Items.Add("2028-29")
        Me.dud_AcademicYear.Items.Add("2029-30")
        Me.dud_AcademicYear.Items.Add("2030-31")
        Me.dud_AcademicYear.Items.Add("2031-32")
        Me.dud_AcademicYear.Items.Add("2032-33")
        Me.dud_AcademicYear.Items.Add("2033-34")
        Me.dud_AcademicYear.Items.Add("2034-35")
        Me.dud_AcademicYear.Items.Add("2035-36")
        Me.dud_AcademicYear.Items.Add("2036-37")
        Me.dud_AcademicYear.Items.Add("2037-38")
        Me.dud_AcademicYear.Items.Add("2038-39")
        Me.dud_AcademicYear.Items.Add("2039-40")
        Me.dud_AcademicYear.Location = New System.Drawing.Point(157, 214)
        Me.dud_AcademicYear.Name = "dud_AcademicYear"
        Me.dud_AcademicYear.ReadOnly = True
        Me.dud_AcademicYear.Size = New System.Drawing.Size(88, 20)
        Me.dud_AcademicYear.TabIndex = 83
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Gray
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label11.Location = New System.Drawing.Point(14, 54)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(96, 20)
        Me.Label11.TabIndex = 75
        Me.Label11.Text = "Old Password:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Gray
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label14.Location = New System.Drawing.Point(14, 214)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(144, 20)
        Me.Label14.TabIndex = 82
        Me.Label14.Text = "Current Academic Year:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtOldPassword
        '
        Me.txtOldPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOldPassword.Location = New System.Drawing.Point(109, 54)
        Me.txtOldPassword.MaxLength = 20
        Me.txtOldPassword.Name = "txtOldPassword"
        Me.txtOldPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtOldPassword.Size = New System.Drawing.Size(136, 20)
        Me.txtOldPassword.TabIndex = 76
        '
        'txtNewPassword
        '
        Me.txtNewPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNewPassword.Location = New System.Drawing.Point(109, 134)
        Me.txtNewPassword.MaxLength = 20
        Me.txtNewPassword.Name = "txtNewPassword"
        Me.txtNewPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtNewPassword.Size = New System.Drawing.Size(136, 20)
        Me.txtNewPassword.TabIndex = 81
        '
        'btnAdminSave
        '
        Me.btnAdminSave.FlatAppearance.BorderSize = 0
        Me.btnAdminSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAdminSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdminSave.ForeColor = System.Drawing.Color.Black
        Me.btnAdminSave.Location = New System.Drawing.Point(14, 174)
        Me.btnAdminSave.Name = "btnAdminSave"
        Me.btnAdminSave.Size = New System.Drawing.Size(56, 23)
        Me.btnAdminSave.TabIndex = 77
        Me.btnAdminSave.Text = "Save"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Gray
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label12.Location = New System.Drawing.Point(14, 134)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(96, 20)
        Me.Label12.TabIndex = 80
        Me.Label12.Text = "New Password:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Gray
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label13.Location = New System.Drawing.Point(14, 94)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(96, 20)
        Me.Label13.TabIndex = 78
        Me.Label13.Text = "New User Name:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNewUserName
        '
        Me.txtNewUserName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNewUserName.Location = New System.Drawing.Point(109, 94)
        Me.txtNewUserName.MaxLength = 20
        Me.txtNewUserName.Name = "txtNewUserName"
        Me.txtNewUserName.Size = New System.Drawing.Size(136, 20)
        Me.txtNewUserName.TabIndex = 79
        '
        'TP_Standard
        '
        Me.TP_Standard.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TP_Standard.BackColor = System.Drawing.Color.Transparent
        Me.TP_Standard.Controls.Add(Me.cmbBoard)
        Me.TP_Standard.Controls.Add(Me.Label9)
        Me.TP_Standard.Controls.Add(Me.RenleLiaToolBarButton1)
        Me.TP_Standard.Controls.Add(Me.RB_Standard_Save)
        Me.TP_Standard.Controls.Add(Me.dg_Standard)
        Me.TP_Standard.Location = New System.Drawing.Point(0, 0)
        Me.TP_Standard.Name = "TP_Standard"
        Me.TP_Standard.Size = New System.Drawing.Size(606, 261)
        Me.TP_Standard.TabIndex = 1
        Me.TP_Standard.Text = "Standard"
        '
        'cmbBoard
        '
        Me.cmbBoard.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBoard.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbBoard.Items.AddRange(New Object() {"SSC", "CBSE"})
        Me.cmbBoard.Location = New System.Drawing.Point(80, 16)
        Me.cmbBoard.Name = "cmbBoard"
        Me.cmbBoard.Size = New System.Drawing.Size(168, 21)
        Me.cmbBoard.TabIndex = 76
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Gray
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label9.Location = New System.Drawing.Point(16, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(64, 21)
        Me.Label9.TabIndex = 75
        Me.Label9.Text = "Board:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RenleLiaToolBarButton1
        '
        Me.RenleLiaToolBarButton1.FlatAppearance.BorderSize = 0
        Me.RenleLiaToolBarButton1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RenleLiaToolBarButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RenleLiaToolBarButton1.ForeColor = System.Drawing.Color.Black
        Me.RenleLiaToolBarButton1.Image = CType(resources.GetObject("RenleLiaToolBarButton1.Image"), System.Drawing.Image)
        Me.RenleLiaToolBarButton1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.RenleLiaToolBarButton1.Location = New System.Drawing.Point(448, 224)
        Me.RenleLiaToolBarButton1.Name = "RenleLiaToolBarButton1"
        Me.RenleLiaToolBarButton1.Size = New System.Drawing.Size(72, 23)
        Me.RenleLiaToolBarButton1.TabIndex = 74
        Me.RenleLiaToolBarButton1.Text = "Read"
        '
        'RB_Standard_Save
        '
        Me.RB_Standard_Save.FlatAppearance.BorderSize = 0
        Me.RB_Standard_Save.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RB_Standard_Save.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RB_Standard_Save.ForeColor = System.Drawing.Color.Black
        Me.RB_Standard_Save.Image = CType(resources.GetObject("RB_Standard_Save.Image"), System.Drawing.Image)
        Me.RB_Standard_Save.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.RB_Standard_Save.Location = New System.Drawing.Point(368, 224)
        Me.RB_Standard_Save.Name = "RB_Standard_Save"
        Me.RB_Standard_Save.Size = New System.Drawing.Size(72, 23)
        Me.RB_Standard_Save.TabIndex = 73
        Me.RB_Standard_Save.Text = "Save"
        '
        'dg_Standard
        '
        Me.dg_Standard.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dg_Standard.DataMember = ""
        Me.dg_Standard.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dg_Standard.Location = New System.Drawing.Point(16, 48)
        Me.dg_Standard.Name = "dg_Standard"
        Me.dg_Standard.Size = New System.Drawing.Size(344, 200)
        Me.dg_Standard.TabIndex = 57
        '
        'TP_Subject
        '
        Me.TP_Subject.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TP_Subject.BackColor = System.Drawing.Color.Transparent
        Me.TP_Subject.Controls.Add(Me.RenleLiaToolBarButton2)
        Me.TP_Subject.Controls.Add(Me.RenleLiaToolBarButton3)
        Me.TP_Subject.Controls.Add(Me.cmbSub_Standard)
        Me.TP_Subject.Controls.Add(Me.Label2)
        Me.TP_Subject.Controls.Add(Me.DataGrid1)
        Me.TP_Subject.Controls.Add(Me.cmbSub_Board)
        Me.TP_Subject.Controls.Add(Me.Label1)
        Me.TP_Subject.Location = New System.Drawing.Point(0, 0)
        Me.TP_Subject.Name = "TP_Subject"
        Me.TP_Subject.Size = New System.Drawing.Size(606, 261)
        Me.TP_Subject.TabIndex = 2
        Me.TP_Subject.Text = "Subject"
        '
        'RenleLiaToolBarButton2
        '
        Me.RenleLiaToolBarButton2.FlatAppearance.BorderSize = 0
        Me.RenleLiaToolBarButton2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RenleLiaToolBarButton2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RenleLiaToolBarButton2.ForeColor = System.Drawing.Color.Black
        Me.RenleLiaToolBarButton2.Image = CType(resources.GetObject("RenleLiaToolBarButton2.Image"), System.Drawing.Image)
        Me.RenleLiaToolBarButton2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.RenleLiaToolBarButton2.Location = New System.Drawing.Point(448, 224)
        Me.RenleLiaToolBarButton2.Name = "RenleLiaToolBarButton2"
        Me.RenleLiaToolBarButton2.Size = New System.Drawing.Size(72, 23)
        Me.RenleLiaToolBarButton2.TabIndex = 83
        Me.RenleLiaToolBarButton2.Text = "Read"
        '
        'RenleLiaToolBarButton3
        '
        Me.RenleLiaToolBarButton3.FlatAppearance.BorderSize = 0
        Me.RenleLiaToolBarButton3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RenleLiaToolBarButton3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RenleLiaToolBarButton3.ForeColor = System.Drawing.Color.Black
        Me.RenleLiaToolBarButton3.Image = CType(resources.GetObject("RenleLiaToolBarButton3.Image"), System.Drawing.Image)
        Me.RenleLiaToolBarButton3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.RenleLiaToolBarButton3.Location = New System.Drawing.Point(368, 224)
        Me.RenleLiaToolBarButton3.Name = "RenleLiaToolBarButton3"
        Me.RenleLiaToolBarButton3.Size = New System.Drawing.Size(72, 23)
        Me.RenleLiaToolBarButton3.TabIndex = 82
        Me.RenleLiaToolBarButton3.Text = "Save"
        '
        'cmbSub_Standard
        '
        Me.cmbSub_Standard.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSub_Standard.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbSub_Standard.Items.AddRange(New Object() {"SSC", "CBSE"})
        Me.cmbSub_Standard.Location = New System.Drawing.Point(275, 16)
        Me.cmbSub_Standard.Name = "cmbSub_Standard"
        Me.cmbSub_Standard.Size = New System.Drawing.Size(120, 21)
        Me.cmbSub_Standard.TabIndex = 81
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Gray
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label2.Location = New System.Drawing.Point(211, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 21)
        Me.Label2.TabIndex = 80
        Me.Label2.Text = "Standard:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DataGrid1
        '
        Me.DataGrid1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGrid1.DataMember = ""
        Me.DataGrid1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid1.Location = New System.Drawing.Point(16, 48)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.Size = New System.Drawing.Size(344, 200)
        Me.DataGrid1.TabIndex = 79
        '
        'cmbSub_Board
        '
        Me.cmbSub_Board.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSub_Board.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbSub_Board.Items.AddRange(New Object() {"SSC", "CBSE"})
        Me.cmbSub_Board.Location = New System.Drawing.Point(80, 16)
        Me.cmbSub_Board.Name = "cmbSub_Board"
        Me.cmbSub_Board.Size = New System.Drawing.Size(120, 21)
        Me.cmbSub_Board.TabIndex = 78
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Gray
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label1.Location = New System.Drawing.Point(16, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 21)
        Me.Label1.TabIndex = 77
        Me.Label1.Text = "Board:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TP_Chapter
        '
        Me.TP_Chapter.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TP_Chapter.BackColor = System.Drawing.Color.Transparent
        Me.TP_Chapter.Location = New System.Drawing.Point(0, 0)
        Me.TP_Chapter.Name = "TP_Chapter"
        Me.TP_Chapter.Size = New System.Drawing.Size(606, 261)
        Me.TP_Chapter.TabIndex = 4
        Me.TP_Chapter.Text = "Chapter"
        '
        'TP_Topic
        '
        Me.TP_Topic.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TP_Topic.BackColor = System.Drawing.Color.Transparent
        Me.TP_Topic.Location = New System.Drawing.Point(0, 0)
        Me.TP_Topic.Name = "TP_Topic"
        Me.TP_Topic.Size = New System.Drawing.Size(606, 261)
        Me.TP_Topic.TabIndex = 5
        Me.TP_Topic.Text = "Topic"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "Jpg Files|*.jpg|Bitmap Files|*.bmp|Gif Files|*.gif"
        '
        'subject
        '
        Me.subject.DataPropertyName = "subject"
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        Me.subject.DefaultCellStyle = DataGridViewCellStyle1
        Me.subject.HeaderText = "Subject"
        Me.subject.Name = "subject"
        Me.subject.ReadOnly = True
        Me.subject.Width = 230
        '
        'id
        '
        Me.id.DataPropertyName = "id"
        Me.id.HeaderText = "id"
        Me.id.Name = "id"
        Me.id.ReadOnly = True
        Me.id.Visible = False
        '
        'frmSetup
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(649, 363)
        Me.Controls.Add(Me.SimpleTabControl1)
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(23, Byte), Integer))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSetup"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Master Settings"
        CType(Me.SimpleTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TP_SchoolConfig.ResumeLayout(False)
        Me.TP_SchoolConfig.PerformLayout()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SubjectsTabPage.ResumeLayout(False)
        Me.SubjectsTabPage.PerformLayout()
        CType(Me.SubjectsDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SubjectsContextMenuStrip.ResumeLayout(False)
        Me.TP_School.ResumeLayout(False)
        Me.TP_ExamTypes.ResumeLayout(False)
        Me.TP_QuestionTypes.ResumeLayout(False)
        Me.TP_QuestionTypes.PerformLayout()
        Me.QuestionTypeGroupBox.ResumeLayout(False)
        Me.QuestionTypeGroupBox.PerformLayout()
        Me.TP_Sections.ResumeLayout(False)
        Me.TP_Sections.PerformLayout()
        CType(Me.SectionsDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenu2.ResumeLayout(False)
        Me.TP_Admin.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.TP_Standard.ResumeLayout(False)
        CType(Me.dg_Standard, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TP_Subject.ResumeLayout(False)
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
