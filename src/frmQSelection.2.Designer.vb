Partial Class frmQSelection
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmQSelection))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.pnlControls = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.SubjectComboBox = New System.Windows.Forms.ComboBox
        Me.StandardComboBox = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.MediumComboBox = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtNoSection = New System.Windows.Forms.TextBox
        Me.DataGrid1 = New System.Windows.Forms.DataGrid
        Me.ContextMenu2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuAddGroup = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDeleteGroup = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.Label3 = New System.Windows.Forms.Label
        Me.ExamNameComboBox = New System.Windows.Forms.ComboBox
        Me.pnlFirst = New System.Windows.Forms.Panel
        Me.Label25 = New System.Windows.Forms.Label
        Me.ExamWiseRadioButton = New System.Windows.Forms.RadioButton
        Me.SectionWiseRadioButton = New System.Windows.Forms.RadioButton
        Me.Label24 = New System.Windows.Forms.Label
        Me.SubjectsListView = New System.Windows.Forms.ListView
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.SaveNamesComboBox = New System.Windows.Forms.ComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.SaveNameTextBox = New System.Windows.Forms.TextBox
        Me.SaveButton = New VistaButton(Me.components)
        Me.TotalMarksTextBox = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.QNoCheckBox = New System.Windows.Forms.CheckBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.WithAnswersRadioButton = New System.Windows.Forms.RadioButton
        Me.WithoutAnswersRadioButton = New System.Windows.Forms.RadioButton
        Me.FontSizeComboBox = New System.Windows.Forms.ComboBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.FontComboBox = New System.Windows.Forms.ComboBox
        Me.QPriorityLinkLabel = New System.Windows.Forms.LinkLabel
        Me.QPriorityListView = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ChaptersTreeView = New System.Windows.Forms.TreeView
        Me.Label12 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.optManual = New Boot.UI.SkinRadioButton(Me.components)
        Me.optAuto = New Boot.UI.SkinRadioButton(Me.components)
        Me.QuestionTypeListView = New System.Windows.Forms.ListView
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.TimeTextBox = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.lblFirstNext = New System.Windows.Forms.LinkLabel
        Me.llblTopicSelectAll = New System.Windows.Forms.LinkLabel
        Me.llblChapterSelectAll = New System.Windows.Forms.LinkLabel
        Me.btnStart = New VistaButton(Me.components)
        Me.btnSearch = New VistaButton(Me.components)
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.SectionName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NoQ = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Choice = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MMarks = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SelQ = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MainSection = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Q_Order = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SubHeading = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SecMarks = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BalQuestions = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.pnlSecond = New System.Windows.Forms.Panel
        Me.NoofQuestionsLabel = New System.Windows.Forms.Label
        Me.PreviewButton = New VistaButton(Me.components)
        Me.QPriorityComboBox = New System.Windows.Forms.ComboBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.QuestionTypeComboBox = New System.Windows.Forms.ComboBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.ChapterSelComboBox = New System.Windows.Forms.ComboBox
        Me.llblExport = New System.Windows.Forms.LinkLabel
        Me.Label21 = New System.Windows.Forms.Label
        Me.SubjectSelComboBox = New System.Windows.Forms.ComboBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.TopicComboBox = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.PagesFlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel
        Me.lblSecondNext = New System.Windows.Forms.LinkLabel
        Me.Button1 = New SkinButton(Me.components)
        Me.lblSecondBack = New System.Windows.Forms.LinkLabel
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Menu1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SimpleTabControl1 = New Boot.UI.SimpleTabControl
        Me.SimpleTabPage1 = New Boot.UI.SimpleTabPage
        Me.RTB_34 = New SkinButton(Me.components)
        Me.RTB_28 = New SkinButton(Me.components)
        Me.RTB_21 = New SkinButton(Me.components)
        Me.RTB_20 = New SkinButton(Me.components)
        Me.RTB_19 = New SkinButton(Me.components)
        Me.RTB_18 = New SkinButton(Me.components)
        Me.RTB_16 = New SkinButton(Me.components)
        Me.RTB_15 = New SkinButton(Me.components)
        Me.RTB_13 = New SkinButton(Me.components)
        Me.RTB_14 = New SkinButton(Me.components)
        Me.RTB_12 = New SkinButton(Me.components)
        Me.RTB_11 = New SkinButton(Me.components)
        Me.SimpleTabPage2 = New Boot.UI.SimpleTabPage
        Me.RTB_35 = New SkinButton(Me.components)
        Me.cmbFontSize = New System.Windows.Forms.ComboBox
        Me.cmbFontName = New System.Windows.Forms.ComboBox
        Me.RTB_27 = New SkinButton(Me.components)
        Me.RTB_26 = New SkinButton(Me.components)
        Me.RTB_24 = New SkinButton(Me.components)
        Me.RTB_25 = New SkinButton(Me.components)
        Me.RTB_23 = New SkinButton(Me.components)
        Me.RTB_22 = New SkinButton(Me.components)
        Me.SimpleTabPage3 = New Boot.UI.SimpleTabPage
        Me.RTB_33 = New SkinButton(Me.components)
        Me.RTB_30 = New SkinButton(Me.components)
        Me.RTB_31 = New SkinButton(Me.components)
        Me.RTB_29 = New SkinButton(Me.components)
        Me.OFD = New System.Windows.Forms.OpenFileDialog
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog
        Me.SFD = New System.Windows.Forms.SaveFileDialog
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.tmrImage = New System.Windows.Forms.Timer(Me.components)
        Me.OFD_Image = New System.Windows.Forms.OpenFileDialog
        Me.FD = New System.Windows.Forms.FontDialog
        Me.pbQuestion = New SPB.SmoothProgressBar
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PagesPanel = New System.Windows.Forms.Panel
        Me.QuestionsPerPageTextBox = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.StatusProgressBar = New System.Windows.Forms.ProgressBar
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenu2.SuspendLayout()
        Me.pnlFirst.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSecond.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.SimpleTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SimpleTabPage1.SuspendLayout()
        Me.SimpleTabPage2.SuspendLayout()
        Me.SimpleTabPage3.SuspendLayout()
        Me.PagesPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlControls
        '
        Me.pnlControls.AutoScroll = True
        Me.pnlControls.Location = New System.Drawing.Point(0, 64)
        Me.pnlControls.Name = "pnlControls"
        Me.pnlControls.Size = New System.Drawing.Size(1004, 514)
        Me.pnlControls.TabIndex = 32
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Gray
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label1.Location = New System.Drawing.Point(24, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 21)
        Me.Label1.TabIndex = 33
        Me.Label1.Text = "QNo"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Gray
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label2.Location = New System.Drawing.Point(72, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(904, 21)
        Me.Label2.TabIndex = 34
        Me.Label2.Text = "Question"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Gray
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label7.Location = New System.Drawing.Point(496, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(235, 21)
        Me.Label7.TabIndex = 47
        Me.Label7.Text = "Question Type:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label7.Visible = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Gray
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label4.Location = New System.Drawing.Point(616, 84)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(360, 21)
        Me.Label4.TabIndex = 43
        Me.Label4.Text = "Chapter:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label4.Visible = False
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Gray
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label6.Location = New System.Drawing.Point(231, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(252, 21)
        Me.Label6.TabIndex = 41
        Me.Label6.Text = "Subject:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SubjectComboBox
        '
        Me.SubjectComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SubjectComboBox.Location = New System.Drawing.Point(634, 73)
        Me.SubjectComboBox.Name = "SubjectComboBox"
        Me.SubjectComboBox.Size = New System.Drawing.Size(230, 21)
        Me.SubjectComboBox.TabIndex = 40
        Me.SubjectComboBox.Visible = False
        '
        'StandardComboBox
        '
        Me.StandardComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.StandardComboBox.Location = New System.Drawing.Point(104, 28)
        Me.StandardComboBox.Name = "StandardComboBox"
        Me.StandardComboBox.Size = New System.Drawing.Size(112, 21)
        Me.StandardComboBox.TabIndex = 39
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Gray
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label8.Location = New System.Drawing.Point(104, 8)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(112, 21)
        Me.Label8.TabIndex = 38
        Me.Label8.Text = "Standard:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MediumComboBox
        '
        Me.MediumComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MediumComboBox.Items.AddRange(New Object() {"SSC", "CDSE"})
        Me.MediumComboBox.Location = New System.Drawing.Point(8, 28)
        Me.MediumComboBox.Name = "MediumComboBox"
        Me.MediumComboBox.Size = New System.Drawing.Size(80, 21)
        Me.MediumComboBox.TabIndex = 37
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Gray
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label9.Location = New System.Drawing.Point(8, 8)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(80, 21)
        Me.Label9.TabIndex = 36
        Me.Label9.Text = "Category:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Gray
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label5.Location = New System.Drawing.Point(8, 147)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(200, 21)
        Me.Label5.TabIndex = 49
        Me.Label5.Text = "Name of Examination"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Gray
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label10.Location = New System.Drawing.Point(267, 148)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(51, 20)
        Me.Label10.TabIndex = 51
        Me.Label10.Text = "No Sec"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNoSection
        '
        Me.txtNoSection.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNoSection.Location = New System.Drawing.Point(267, 167)
        Me.txtNoSection.MaxLength = 2
        Me.txtNoSection.Name = "txtNoSection"
        Me.txtNoSection.Size = New System.Drawing.Size(51, 20)
        Me.txtNoSection.TabIndex = 52
        '
        'DataGrid1
        '
        Me.DataGrid1.BackgroundColor = System.Drawing.Color.Silver
        Me.DataGrid1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGrid1.CaptionVisible = False
        Me.DataGrid1.ContextMenuStrip = Me.ContextMenu2
        Me.DataGrid1.DataMember = ""
        Me.DataGrid1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid1.Location = New System.Drawing.Point(16, 363)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.ParentRowsVisible = False
        Me.DataGrid1.RowHeadersVisible = False
        Me.DataGrid1.Size = New System.Drawing.Size(760, 78)
        Me.DataGrid1.TabIndex = 53
        Me.DataGrid1.Visible = False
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
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Gray
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label3.Location = New System.Drawing.Point(0, 43)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 21)
        Me.Label3.TabIndex = 55
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ExamNameComboBox
        '
        Me.ExamNameComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ExamNameComboBox.Location = New System.Drawing.Point(8, 167)
        Me.ExamNameComboBox.Name = "ExamNameComboBox"
        Me.ExamNameComboBox.Size = New System.Drawing.Size(200, 21)
        Me.ExamNameComboBox.TabIndex = 58
        '
        'pnlFirst
        '
        Me.pnlFirst.BackColor = System.Drawing.Color.Transparent
        Me.pnlFirst.Controls.Add(Me.Label25)
        Me.pnlFirst.Controls.Add(Me.ExamWiseRadioButton)
        Me.pnlFirst.Controls.Add(Me.SectionWiseRadioButton)
        Me.pnlFirst.Controls.Add(Me.Label24)
        Me.pnlFirst.Controls.Add(Me.SubjectsListView)
        Me.pnlFirst.Controls.Add(Me.SaveNamesComboBox)
        Me.pnlFirst.Controls.Add(Me.Label19)
        Me.pnlFirst.Controls.Add(Me.SaveNameTextBox)
        Me.pnlFirst.Controls.Add(Me.SaveButton)
        Me.pnlFirst.Controls.Add(Me.TotalMarksTextBox)
        Me.pnlFirst.Controls.Add(Me.Label18)
        Me.pnlFirst.Controls.Add(Me.QNoCheckBox)
        Me.pnlFirst.Controls.Add(Me.Panel2)
        Me.pnlFirst.Controls.Add(Me.FontSizeComboBox)
        Me.pnlFirst.Controls.Add(Me.Label13)
        Me.pnlFirst.Controls.Add(Me.Label14)
        Me.pnlFirst.Controls.Add(Me.FontComboBox)
        Me.pnlFirst.Controls.Add(Me.QPriorityLinkLabel)
        Me.pnlFirst.Controls.Add(Me.QPriorityListView)
        Me.pnlFirst.Controls.Add(Me.ChaptersTreeView)
        Me.pnlFirst.Controls.Add(Me.Label12)
        Me.pnlFirst.Controls.Add(Me.Panel1)
        Me.pnlFirst.Controls.Add(Me.QuestionTypeListView)
        Me.pnlFirst.Controls.Add(Me.TimeTextBox)
        Me.pnlFirst.Controls.Add(Me.Label11)
        Me.pnlFirst.Controls.Add(Me.lblFirstNext)
        Me.pnlFirst.Controls.Add(Me.llblTopicSelectAll)
        Me.pnlFirst.Controls.Add(Me.llblChapterSelectAll)
        Me.pnlFirst.Controls.Add(Me.Label6)
        Me.pnlFirst.Controls.Add(Me.Label9)
        Me.pnlFirst.Controls.Add(Me.MediumComboBox)
        Me.pnlFirst.Controls.Add(Me.Label8)
        Me.pnlFirst.Controls.Add(Me.StandardComboBox)
        Me.pnlFirst.Controls.Add(Me.SubjectComboBox)
        Me.pnlFirst.Controls.Add(Me.Label4)
        Me.pnlFirst.Controls.Add(Me.Label7)
        Me.pnlFirst.Controls.Add(Me.btnStart)
        Me.pnlFirst.Controls.Add(Me.ExamNameComboBox)
        Me.pnlFirst.Controls.Add(Me.txtNoSection)
        Me.pnlFirst.Controls.Add(Me.Label10)
        Me.pnlFirst.Controls.Add(Me.Label5)
        Me.pnlFirst.Controls.Add(Me.btnSearch)
        Me.pnlFirst.Location = New System.Drawing.Point(8, 15)
        Me.pnlFirst.Name = "pnlFirst"
        Me.pnlFirst.Size = New System.Drawing.Size(1004, 517)
        Me.pnlFirst.TabIndex = 85
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Gray
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label25.Location = New System.Drawing.Point(324, 148)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(207, 20)
        Me.Label25.TabIndex = 116
        Me.Label25.Text = "Saved Blue Print:"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ExamWiseRadioButton
        '
        Me.ExamWiseRadioButton.AutoSize = True
        Me.ExamWiseRadioButton.Checked = True
        Me.ExamWiseRadioButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ExamWiseRadioButton.Location = New System.Drawing.Point(238, 476)
        Me.ExamWiseRadioButton.Name = "ExamWiseRadioButton"
        Me.ExamWiseRadioButton.Size = New System.Drawing.Size(87, 17)
        Me.ExamWiseRadioButton.TabIndex = 115
        Me.ExamWiseRadioButton.TabStop = True
        Me.ExamWiseRadioButton.Text = "Exam Wise"
        Me.ExamWiseRadioButton.UseVisualStyleBackColor = True
        '
        'SectionWiseRadioButton
        '
        Me.SectionWiseRadioButton.AutoSize = True
        Me.SectionWiseRadioButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SectionWiseRadioButton.Location = New System.Drawing.Point(133, 476)
        Me.SectionWiseRadioButton.Name = "SectionWiseRadioButton"
        Me.SectionWiseRadioButton.Size = New System.Drawing.Size(100, 17)
        Me.SectionWiseRadioButton.TabIndex = 114
        Me.SectionWiseRadioButton.Text = "Section Wise"
        Me.SectionWiseRadioButton.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Gray
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label24.Location = New System.Drawing.Point(8, 474)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(119, 21)
        Me.Label24.TabIndex = 113
        Me.Label24.Text = "Question Serial No:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SubjectsListView
        '
        Me.SubjectsListView.CheckBoxes = True
        Me.SubjectsListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader5, Me.ColumnHeader6})
        Me.SubjectsListView.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.SubjectsListView.Location = New System.Drawing.Point(231, 29)
        Me.SubjectsListView.Name = "SubjectsListView"
        Me.SubjectsListView.Size = New System.Drawing.Size(252, 109)
        Me.SubjectsListView.TabIndex = 112
        Me.SubjectsListView.UseCompatibleStateImageBehavior = False
        Me.SubjectsListView.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Subject"
        Me.ColumnHeader5.Width = 176
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Id"
        Me.ColumnHeader6.Width = 0
        '
        'SaveNamesComboBox
        '
        Me.SaveNamesComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SaveNamesComboBox.FormattingEnabled = True
        Me.SaveNamesComboBox.Location = New System.Drawing.Point(324, 166)
        Me.SaveNamesComboBox.Name = "SaveNamesComboBox"
        Me.SaveNamesComboBox.Size = New System.Drawing.Size(207, 21)
        Me.SaveNamesComboBox.TabIndex = 111
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Gray
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label19.Location = New System.Drawing.Point(666, 448)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(78, 20)
        Me.Label19.TabIndex = 110
        Me.Label19.Text = "Save Name:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label19.Visible = False
        '
        'SaveNameTextBox
        '
        Me.SaveNameTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SaveNameTextBox.Location = New System.Drawing.Point(743, 448)
        Me.SaveNameTextBox.MaxLength = 20
        Me.SaveNameTextBox.Name = "SaveNameTextBox"
        Me.SaveNameTextBox.Size = New System.Drawing.Size(139, 20)
        Me.SaveNameTextBox.TabIndex = 109
        Me.SaveNameTextBox.Visible = False
        '
        'SaveButton
        '
        Me.SaveButton.FlatAppearance.BorderSize = 0
        Me.SaveButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SaveButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveButton.ForeColor = System.Drawing.Color.Black
        Me.SaveButton.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.SaveButton.Location = New System.Drawing.Point(8, 379)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(66, 23)
        Me.SaveButton.TabIndex = 108
        Me.SaveButton.Text = "Save"
        '
        'TotalMarksTextBox
        '
        Me.TotalMarksTextBox.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TotalMarksTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TotalMarksTextBox.Location = New System.Drawing.Point(863, 382)
        Me.TotalMarksTextBox.MaxLength = 2
        Me.TotalMarksTextBox.Name = "TotalMarksTextBox"
        Me.TotalMarksTextBox.ReadOnly = True
        Me.TotalMarksTextBox.Size = New System.Drawing.Size(77, 20)
        Me.TotalMarksTextBox.TabIndex = 107
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Gray
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label18.Location = New System.Drawing.Point(783, 382)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(81, 20)
        Me.Label18.TabIndex = 106
        Me.Label18.Text = "Total Marks:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'QNoCheckBox
        '
        Me.QNoCheckBox.AutoSize = True
        Me.QNoCheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QNoCheckBox.Location = New System.Drawing.Point(361, 477)
        Me.QNoCheckBox.Name = "QNoCheckBox"
        Me.QNoCheckBox.Size = New System.Drawing.Size(109, 17)
        Me.QNoCheckBox.TabIndex = 105
        Me.QNoCheckBox.Text = "Continue Q.No"
        Me.QNoCheckBox.UseVisualStyleBackColor = True
        Me.QNoCheckBox.Visible = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.WithAnswersRadioButton)
        Me.Panel2.Controls.Add(Me.WithoutAnswersRadioButton)
        Me.Panel2.Location = New System.Drawing.Point(84, 442)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(265, 26)
        Me.Panel2.TabIndex = 104
        '
        'WithAnswersRadioButton
        '
        Me.WithAnswersRadioButton.AutoSize = True
        Me.WithAnswersRadioButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WithAnswersRadioButton.Location = New System.Drawing.Point(3, 3)
        Me.WithAnswersRadioButton.Name = "WithAnswersRadioButton"
        Me.WithAnswersRadioButton.Size = New System.Drawing.Size(102, 17)
        Me.WithAnswersRadioButton.TabIndex = 102
        Me.WithAnswersRadioButton.Text = "With Answers"
        Me.WithAnswersRadioButton.UseVisualStyleBackColor = True
        '
        'WithoutAnswersRadioButton
        '
        Me.WithoutAnswersRadioButton.AutoSize = True
        Me.WithoutAnswersRadioButton.Checked = True
        Me.WithoutAnswersRadioButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WithoutAnswersRadioButton.Location = New System.Drawing.Point(111, 3)
        Me.WithoutAnswersRadioButton.Name = "WithoutAnswersRadioButton"
        Me.WithoutAnswersRadioButton.Size = New System.Drawing.Size(120, 17)
        Me.WithoutAnswersRadioButton.TabIndex = 103
        Me.WithoutAnswersRadioButton.TabStop = True
        Me.WithoutAnswersRadioButton.Text = "Without Answers"
        Me.WithoutAnswersRadioButton.UseVisualStyleBackColor = True
        '
        'FontSizeComboBox
        '
        Me.FontSizeComboBox.FormattingEnabled = True
        Me.FontSizeComboBox.Items.AddRange(New Object() {"8", "9", "10", "11", "12", "14", "16", "18", "20", "22", "24", "26", "28", "36", "48", "72"})
        Me.FontSizeComboBox.Location = New System.Drawing.Point(344, 411)
        Me.FontSizeComboBox.Name = "FontSizeComboBox"
        Me.FontSizeComboBox.Size = New System.Drawing.Size(51, 21)
        Me.FontSizeComboBox.TabIndex = 101
        Me.FontSizeComboBox.Text = "12"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Gray
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label13.Location = New System.Drawing.Point(8, 442)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(73, 21)
        Me.Label13.TabIndex = 100
        Me.Label13.Text = "Output:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Gray
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label14.Location = New System.Drawing.Point(8, 411)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(119, 21)
        Me.Label14.TabIndex = 99
        Me.Label14.Text = "Font Name && Size:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FontComboBox
        '
        Me.FontComboBox.FormattingEnabled = True
        Me.FontComboBox.Location = New System.Drawing.Point(126, 411)
        Me.FontComboBox.Name = "FontComboBox"
        Me.FontComboBox.Size = New System.Drawing.Size(217, 21)
        Me.FontComboBox.TabIndex = 98
        '
        'QPriorityLinkLabel
        '
        Me.QPriorityLinkLabel.BackColor = System.Drawing.Color.Gray
        Me.QPriorityLinkLabel.LinkColor = System.Drawing.Color.Blue
        Me.QPriorityLinkLabel.Location = New System.Drawing.Point(904, 14)
        Me.QPriorityLinkLabel.Name = "QPriorityLinkLabel"
        Me.QPriorityLinkLabel.Size = New System.Drawing.Size(72, 16)
        Me.QPriorityLinkLabel.TabIndex = 97
        Me.QPriorityLinkLabel.TabStop = True
        Me.QPriorityLinkLabel.Text = "Select All"
        Me.QPriorityLinkLabel.Visible = False
        '
        'QPriorityListView
        '
        Me.QPriorityListView.CheckBoxes = True
        Me.QPriorityListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.QPriorityListView.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.QPriorityListView.Location = New System.Drawing.Point(746, 29)
        Me.QPriorityListView.Name = "QPriorityListView"
        Me.QPriorityListView.Size = New System.Drawing.Size(230, 109)
        Me.QPriorityListView.TabIndex = 96
        Me.QPriorityListView.UseCompatibleStateImageBehavior = False
        Me.QPriorityListView.View = System.Windows.Forms.View.Details
        Me.QPriorityListView.Visible = False
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Q.Priority"
        Me.ColumnHeader1.Width = 200
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Id"
        Me.ColumnHeader2.Width = 0
        '
        'ChaptersTreeView
        '
        Me.ChaptersTreeView.CheckBoxes = True
        Me.ChaptersTreeView.Location = New System.Drawing.Point(616, 104)
        Me.ChaptersTreeView.Name = "ChaptersTreeView"
        Me.ChaptersTreeView.Size = New System.Drawing.Size(360, 34)
        Me.ChaptersTreeView.TabIndex = 95
        Me.ChaptersTreeView.Visible = False
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Gray
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label12.Location = New System.Drawing.Point(746, 9)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(230, 21)
        Me.Label12.TabIndex = 93
        Me.Label12.Text = "&Q. Priority:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label12.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.optManual)
        Me.Panel1.Controls.Add(Me.optAuto)
        Me.Panel1.Location = New System.Drawing.Point(608, 165)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(139, 23)
        Me.Panel1.TabIndex = 89
        Me.Panel1.Visible = False
        '
        'optManual
        '
        Me.optManual.BackColor = System.Drawing.Color.Transparent
        Me.optManual.CheckBoxText = "Manual"
        Me.optManual.Checked = True
        Me.optManual.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optManual.ForeColor = System.Drawing.Color.Black
        Me.optManual.Location = New System.Drawing.Point(72, 4)
        Me.optManual.Name = "optManual"
        Me.optManual.Size = New System.Drawing.Size(64, 13)
        Me.optManual.TabIndex = 85
        Me.optManual.TabStop = True
        Me.optManual.Text = "Manual"
        Me.optManual.UseVisualStyleBackColor = False
        '
        'optAuto
        '
        Me.optAuto.BackColor = System.Drawing.Color.Transparent
        Me.optAuto.CheckBoxText = "Auto"
        Me.optAuto.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optAuto.ForeColor = System.Drawing.Color.Black
        Me.optAuto.Location = New System.Drawing.Point(7, 4)
        Me.optAuto.Name = "optAuto"
        Me.optAuto.Size = New System.Drawing.Size(48, 13)
        Me.optAuto.TabIndex = 84
        Me.optAuto.Text = "Auto"
        Me.optAuto.UseVisualStyleBackColor = False
        '
        'QuestionTypeListView
        '
        Me.QuestionTypeListView.CheckBoxes = True
        Me.QuestionTypeListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4, Me.ColumnHeader3})
        Me.QuestionTypeListView.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.QuestionTypeListView.Location = New System.Drawing.Point(496, 29)
        Me.QuestionTypeListView.Name = "QuestionTypeListView"
        Me.QuestionTypeListView.Size = New System.Drawing.Size(235, 109)
        Me.QuestionTypeListView.TabIndex = 92
        Me.QuestionTypeListView.UseCompatibleStateImageBehavior = False
        Me.QuestionTypeListView.View = System.Windows.Forms.View.Details
        Me.QuestionTypeListView.Visible = False
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Question Type"
        Me.ColumnHeader4.Width = 176
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Id"
        Me.ColumnHeader3.Width = 0
        '
        'TimeTextBox
        '
        Me.TimeTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TimeTextBox.Location = New System.Drawing.Point(214, 167)
        Me.TimeTextBox.MaxLength = 20
        Me.TimeTextBox.Name = "TimeTextBox"
        Me.TimeTextBox.Size = New System.Drawing.Size(46, 20)
        Me.TimeTextBox.TabIndex = 91
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Gray
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label11.Location = New System.Drawing.Point(214, 148)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(46, 20)
        Me.Label11.TabIndex = 90
        Me.Label11.Text = "Time:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFirstNext
        '
        Me.lblFirstNext.Enabled = False
        Me.lblFirstNext.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFirstNext.Image = CType(resources.GetObject("lblFirstNext.Image"), System.Drawing.Image)
        Me.lblFirstNext.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblFirstNext.Location = New System.Drawing.Point(910, 431)
        Me.lblFirstNext.Name = "lblFirstNext"
        Me.lblFirstNext.Size = New System.Drawing.Size(88, 24)
        Me.lblFirstNext.TabIndex = 88
        Me.lblFirstNext.TabStop = True
        Me.lblFirstNext.Text = "Next"
        Me.lblFirstNext.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'llblTopicSelectAll
        '
        Me.llblTopicSelectAll.BackColor = System.Drawing.Color.Gray
        Me.llblTopicSelectAll.LinkColor = System.Drawing.Color.Blue
        Me.llblTopicSelectAll.Location = New System.Drawing.Point(671, 13)
        Me.llblTopicSelectAll.Name = "llblTopicSelectAll"
        Me.llblTopicSelectAll.Size = New System.Drawing.Size(58, 16)
        Me.llblTopicSelectAll.TabIndex = 86
        Me.llblTopicSelectAll.TabStop = True
        Me.llblTopicSelectAll.Text = "Select All"
        Me.llblTopicSelectAll.Visible = False
        '
        'llblChapterSelectAll
        '
        Me.llblChapterSelectAll.BackColor = System.Drawing.Color.Gray
        Me.llblChapterSelectAll.Location = New System.Drawing.Point(896, 87)
        Me.llblChapterSelectAll.Name = "llblChapterSelectAll"
        Me.llblChapterSelectAll.Size = New System.Drawing.Size(72, 16)
        Me.llblChapterSelectAll.TabIndex = 85
        Me.llblChapterSelectAll.TabStop = True
        Me.llblChapterSelectAll.Text = "Select All"
        Me.llblChapterSelectAll.Visible = False
        '
        'btnStart
        '
        Me.btnStart.FlatAppearance.BorderSize = 0
        Me.btnStart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStart.ForeColor = System.Drawing.Color.Black
        Me.btnStart.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnStart.Location = New System.Drawing.Point(537, 164)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(59, 23)
        Me.btnStart.TabIndex = 54
        Me.btnStart.Text = "Show"
        '
        'btnSearch
        '
        Me.btnSearch.FlatAppearance.BorderSize = 0
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSearch.ForeColor = System.Drawing.Color.Black
        Me.btnSearch.Image = CType(resources.GetObject("btnSearch.Image"), System.Drawing.Image)
        Me.btnSearch.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnSearch.Location = New System.Drawing.Point(585, 491)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(80, 23)
        Me.btnSearch.TabIndex = 48
        Me.btnSearch.Text = "Search"
        Me.btnSearch.Visible = False
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SectionName, Me.NoQ, Me.Choice, Me.MMarks, Me.SelQ, Me.MainSection, Me.Q_Order, Me.SubHeading, Me.SecMarks, Me.BalQuestions})
        Me.DataGridView1.ContextMenuStrip = Me.ContextMenu2
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(23, Byte), Integer))
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView1.Location = New System.Drawing.Point(16, 209)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(968, 179)
        Me.DataGridView1.TabIndex = 95
        '
        'SectionName
        '
        Me.SectionName.DataPropertyName = "SectionName"
        Me.SectionName.HeaderText = "Section Name"
        Me.SectionName.Name = "SectionName"
        Me.SectionName.Width = 120
        '
        'NoQ
        '
        Me.NoQ.DataPropertyName = "NoQ"
        Me.NoQ.HeaderText = "No of Q."
        Me.NoQ.Name = "NoQ"
        Me.NoQ.Width = 80
        '
        'Choice
        '
        Me.Choice.DataPropertyName = "Choice"
        Me.Choice.HeaderText = "Choice"
        Me.Choice.Name = "Choice"
        Me.Choice.Width = 60
        '
        'MMarks
        '
        Me.MMarks.DataPropertyName = "MaxMarks"
        Me.MMarks.HeaderText = "Max.Marks"
        Me.MMarks.Name = "MMarks"
        Me.MMarks.Width = 80
        '
        'SelQ
        '
        Me.SelQ.DataPropertyName = "SelQ"
        Me.SelQ.HeaderText = "SelQ"
        Me.SelQ.Name = "SelQ"
        Me.SelQ.Visible = False
        '
        'MainSection
        '
        Me.MainSection.DataPropertyName = "MainSection"
        Me.MainSection.HeaderText = "MainSection"
        Me.MainSection.Name = "MainSection"
        Me.MainSection.Visible = False
        '
        'Q_Order
        '
        Me.Q_Order.DataPropertyName = "Q_Order"
        Me.Q_Order.HeaderText = "Q_Order"
        Me.Q_Order.Name = "Q_Order"
        Me.Q_Order.Visible = False
        '
        'SubHeading
        '
        Me.SubHeading.DataPropertyName = "SubHeading"
        Me.SubHeading.HeaderText = "Sub Heading"
        Me.SubHeading.Name = "SubHeading"
        Me.SubHeading.Width = 475
        '
        'SecMarks
        '
        Me.SecMarks.DataPropertyName = "SecMarks"
        Me.SecMarks.HeaderText = "Sec.Marks"
        Me.SecMarks.Name = "SecMarks"
        Me.SecMarks.Width = 90
        '
        'BalQuestions
        '
        Me.BalQuestions.HeaderText = "Bal.Questions"
        Me.BalQuestions.Name = "BalQuestions"
        Me.BalQuestions.Visible = False
        '
        'pnlSecond
        '
        Me.pnlSecond.BackColor = System.Drawing.Color.Transparent
        Me.pnlSecond.Controls.Add(Me.StatusProgressBar)
        Me.pnlSecond.Controls.Add(Me.NoofQuestionsLabel)
        Me.pnlSecond.Controls.Add(Me.PreviewButton)
        Me.pnlSecond.Controls.Add(Me.QPriorityComboBox)
        Me.pnlSecond.Controls.Add(Me.Label23)
        Me.pnlSecond.Controls.Add(Me.QuestionTypeComboBox)
        Me.pnlSecond.Controls.Add(Me.Label22)
        Me.pnlSecond.Controls.Add(Me.ChapterSelComboBox)
        Me.pnlSecond.Controls.Add(Me.llblExport)
        Me.pnlSecond.Controls.Add(Me.Label21)
        Me.pnlSecond.Controls.Add(Me.SubjectSelComboBox)
        Me.pnlSecond.Controls.Add(Me.Label20)
        Me.pnlSecond.Controls.Add(Me.TopicComboBox)
        Me.pnlSecond.Controls.Add(Me.Label17)
        Me.pnlSecond.Controls.Add(Me.Label15)
        Me.pnlSecond.Controls.Add(Me.PagesFlowLayoutPanel)
        Me.pnlSecond.Controls.Add(Me.lblSecondNext)
        Me.pnlSecond.Controls.Add(Me.Label2)
        Me.pnlSecond.Controls.Add(Me.Label1)
        Me.pnlSecond.Controls.Add(Me.pnlControls)
        Me.pnlSecond.Controls.Add(Me.Label3)
        Me.pnlSecond.Controls.Add(Me.Button1)
        Me.pnlSecond.Controls.Add(Me.lblSecondBack)
        Me.pnlSecond.Location = New System.Drawing.Point(8, 7)
        Me.pnlSecond.Name = "pnlSecond"
        Me.pnlSecond.Size = New System.Drawing.Size(1004, 732)
        Me.pnlSecond.TabIndex = 86
        Me.pnlSecond.Visible = False
        '
        'NoofQuestionsLabel
        '
        Me.NoofQuestionsLabel.BackColor = System.Drawing.Color.Gray
        Me.NoofQuestionsLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NoofQuestionsLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoofQuestionsLabel.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.NoofQuestionsLabel.Location = New System.Drawing.Point(813, 583)
        Me.NoofQuestionsLabel.Name = "NoofQuestionsLabel"
        Me.NoofQuestionsLabel.Size = New System.Drawing.Size(165, 21)
        Me.NoofQuestionsLabel.TabIndex = 112
        Me.NoofQuestionsLabel.Text = "No of Questions:"
        Me.NoofQuestionsLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PreviewButton
        '
        Me.PreviewButton.FlatAppearance.BorderSize = 0
        Me.PreviewButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PreviewButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PreviewButton.ForeColor = System.Drawing.Color.Black
        Me.PreviewButton.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.PreviewButton.Location = New System.Drawing.Point(361, 705)
        Me.PreviewButton.Name = "PreviewButton"
        Me.PreviewButton.Size = New System.Drawing.Size(109, 23)
        Me.PreviewButton.TabIndex = 103
        Me.PreviewButton.Text = "Preview / Export"
        '
        'QPriorityComboBox
        '
        Me.QPriorityComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.QPriorityComboBox.Location = New System.Drawing.Point(900, 19)
        Me.QPriorityComboBox.Name = "QPriorityComboBox"
        Me.QPriorityComboBox.Size = New System.Drawing.Size(98, 21)
        Me.QPriorityComboBox.TabIndex = 111
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Gray
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label23.Location = New System.Drawing.Point(900, 1)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(98, 21)
        Me.Label23.TabIndex = 110
        Me.Label23.Text = "&Q. Priority:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'QuestionTypeComboBox
        '
        Me.QuestionTypeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.QuestionTypeComboBox.Location = New System.Drawing.Point(682, 19)
        Me.QuestionTypeComboBox.Name = "QuestionTypeComboBox"
        Me.QuestionTypeComboBox.Size = New System.Drawing.Size(212, 21)
        Me.QuestionTypeComboBox.TabIndex = 109
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Gray
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label22.Location = New System.Drawing.Point(682, 1)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(212, 21)
        Me.Label22.TabIndex = 108
        Me.Label22.Text = "Question Type:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChapterSelComboBox
        '
        Me.ChapterSelComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ChapterSelComboBox.Location = New System.Drawing.Point(180, 19)
        Me.ChapterSelComboBox.Name = "ChapterSelComboBox"
        Me.ChapterSelComboBox.Size = New System.Drawing.Size(243, 21)
        Me.ChapterSelComboBox.TabIndex = 107
        '
        'llblExport
        '
        Me.llblExport.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llblExport.Image = CType(resources.GetObject("llblExport.Image"), System.Drawing.Image)
        Me.llblExport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.llblExport.Location = New System.Drawing.Point(901, 703)
        Me.llblExport.Name = "llblExport"
        Me.llblExport.Size = New System.Drawing.Size(96, 24)
        Me.llblExport.TabIndex = 89
        Me.llblExport.TabStop = True
        Me.llblExport.Text = "Export"
        Me.llblExport.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.llblExport.Visible = False
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Gray
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label21.Location = New System.Drawing.Point(180, 1)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(243, 18)
        Me.Label21.TabIndex = 106
        Me.Label21.Text = "Chapter:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SubjectSelComboBox
        '
        Me.SubjectSelComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SubjectSelComboBox.Location = New System.Drawing.Point(0, 19)
        Me.SubjectSelComboBox.Name = "SubjectSelComboBox"
        Me.SubjectSelComboBox.Size = New System.Drawing.Size(174, 21)
        Me.SubjectSelComboBox.TabIndex = 105
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Gray
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label20.Location = New System.Drawing.Point(1, 1)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(173, 18)
        Me.Label20.TabIndex = 104
        Me.Label20.Text = "Subject:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TopicComboBox
        '
        Me.TopicComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TopicComboBox.Location = New System.Drawing.Point(429, 19)
        Me.TopicComboBox.Name = "TopicComboBox"
        Me.TopicComboBox.Size = New System.Drawing.Size(247, 21)
        Me.TopicComboBox.TabIndex = 102
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Gray
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label17.Location = New System.Drawing.Point(429, 1)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(247, 18)
        Me.Label17.TabIndex = 101
        Me.Label17.Text = "Topic:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Gray
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label15.Location = New System.Drawing.Point(482, 613)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(49, 21)
        Me.Label15.TabIndex = 100
        Me.Label15.Text = "Pages:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PagesFlowLayoutPanel
        '
        Me.PagesFlowLayoutPanel.AutoScroll = True
        Me.PagesFlowLayoutPanel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.PagesFlowLayoutPanel.Location = New System.Drawing.Point(537, 608)
        Me.PagesFlowLayoutPanel.Name = "PagesFlowLayoutPanel"
        Me.PagesFlowLayoutPanel.Size = New System.Drawing.Size(441, 118)
        Me.PagesFlowLayoutPanel.TabIndex = 91
        '
        'lblSecondNext
        '
        Me.lblSecondNext.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSecondNext.Image = CType(resources.GetObject("lblSecondNext.Image"), System.Drawing.Image)
        Me.lblSecondNext.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSecondNext.Location = New System.Drawing.Point(357, 661)
        Me.lblSecondNext.Name = "lblSecondNext"
        Me.lblSecondNext.Size = New System.Drawing.Size(88, 24)
        Me.lblSecondNext.TabIndex = 89
        Me.lblSecondNext.TabStop = True
        Me.lblSecondNext.Text = "Next"
        Me.lblSecondNext.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSecondNext.Visible = False
        '
        'Button1
        '
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Button1.Location = New System.Drawing.Point(552, 657)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(80, 23)
        Me.Button1.TabIndex = 56
        Me.Button1.Text = "Print"
        Me.Button1.Visible = False
        '
        'lblSecondBack
        '
        Me.lblSecondBack.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSecondBack.Image = CType(resources.GetObject("lblSecondBack.Image"), System.Drawing.Image)
        Me.lblSecondBack.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSecondBack.Location = New System.Drawing.Point(8, 703)
        Me.lblSecondBack.Name = "lblSecondBack"
        Me.lblSecondBack.Size = New System.Drawing.Size(104, 24)
        Me.lblSecondBack.TabIndex = 87
        Me.lblSecondBack.TabStop = True
        Me.lblSecondBack.Text = "Back"
        Me.lblSecondBack.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu1ToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(112, 26)
        '
        'Menu1ToolStripMenuItem
        '
        Me.Menu1ToolStripMenuItem.Name = "Menu1ToolStripMenuItem"
        Me.Menu1ToolStripMenuItem.Size = New System.Drawing.Size(111, 22)
        Me.Menu1ToolStripMenuItem.Text = "Menu1"
        '
        'SimpleTabControl1
        '
        Me.SimpleTabControl1.BackColor = System.Drawing.Color.Transparent
        Me.SimpleTabControl1.BorderColor = System.Drawing.Color.Gray
        Me.SimpleTabControl1.DrawLeftRightBack = False
        Me.SimpleTabControl1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.SimpleTabControl1.ForeColor = System.Drawing.Color.White
        Me.SimpleTabControl1.Location = New System.Drawing.Point(288, 45)
        Me.SimpleTabControl1.Name = "SimpleTabControl1"
        Me.SimpleTabControl1.SelectedIndex = 0
        Me.SimpleTabControl1.SelectedTabColor = System.Drawing.Color.LightSteelBlue
        Me.SimpleTabControl1.SelectedTabFont = CType(New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold), System.Drawing.Font)
        Me.SimpleTabControl1.Size = New System.Drawing.Size(424, 64)
        Me.SimpleTabControl1.TabColor = System.Drawing.Color.SteelBlue
        Me.SimpleTabControl1.TabGradientColor = System.Drawing.Color.Bisque
        Me.SimpleTabControl1.TabHeight = 20
        Me.SimpleTabControl1.TabIndex = 72
        Me.SimpleTabControl1.Tabs.AddRange(New Boot.UI.SimpleTabPage() {Me.SimpleTabPage1, Me.SimpleTabPage2, Me.SimpleTabPage3})
        Me.SimpleTabControl1.TabsBackColor = System.Drawing.Color.Aquamarine
        Me.SimpleTabControl1.TabsLayout = Boot.UI.TabsLayout.Normal
        Me.SimpleTabControl1.Visible = False
        '
        'SimpleTabPage1
        '
        Me.SimpleTabPage1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.SimpleTabPage1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.SimpleTabPage1.Controls.Add(Me.RTB_34)
        Me.SimpleTabPage1.Controls.Add(Me.RTB_28)
        Me.SimpleTabPage1.Controls.Add(Me.RTB_21)
        Me.SimpleTabPage1.Controls.Add(Me.RTB_20)
        Me.SimpleTabPage1.Controls.Add(Me.RTB_19)
        Me.SimpleTabPage1.Controls.Add(Me.RTB_18)
        Me.SimpleTabPage1.Controls.Add(Me.RTB_16)
        Me.SimpleTabPage1.Controls.Add(Me.RTB_15)
        Me.SimpleTabPage1.Controls.Add(Me.RTB_13)
        Me.SimpleTabPage1.Controls.Add(Me.RTB_14)
        Me.SimpleTabPage1.Controls.Add(Me.RTB_12)
        Me.SimpleTabPage1.Controls.Add(Me.RTB_11)
        Me.SimpleTabPage1.Location = New System.Drawing.Point(0, 0)
        Me.SimpleTabPage1.Name = "SimpleTabPage1"
        Me.SimpleTabPage1.Size = New System.Drawing.Size(422, 37)
        Me.SimpleTabPage1.TabIndex = 0
        Me.SimpleTabPage1.Text = "Format"
        '
        'RTB_34
        '
        Me.RTB_34.FlatAppearance.BorderSize = 0
        Me.RTB_34.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RTB_34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTB_34.ForeColor = System.Drawing.Color.Black
        Me.RTB_34.Image = CType(resources.GetObject("RTB_34.Image"), System.Drawing.Image)
        Me.RTB_34.Location = New System.Drawing.Point(256, 6)
        Me.RTB_34.Name = "RTB_34"
        Me.RTB_34.Size = New System.Drawing.Size(24, 23)
        Me.RTB_34.TabIndex = 93
        Me.ToolTip1.SetToolTip(Me.RTB_34, "Normal")
        '
        'RTB_28
        '
        Me.RTB_28.FlatAppearance.BorderSize = 0
        Me.RTB_28.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RTB_28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTB_28.ForeColor = System.Drawing.Color.Black
        Me.RTB_28.Image = CType(resources.GetObject("RTB_28.Image"), System.Drawing.Image)
        Me.RTB_28.Location = New System.Drawing.Point(336, 6)
        Me.RTB_28.Name = "RTB_28"
        Me.RTB_28.Size = New System.Drawing.Size(25, 23)
        Me.RTB_28.TabIndex = 92
        Me.ToolTip1.SetToolTip(Me.RTB_28, "Select All")
        '
        'RTB_21
        '
        Me.RTB_21.FlatAppearance.BorderSize = 0
        Me.RTB_21.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RTB_21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTB_21.ForeColor = System.Drawing.Color.Black
        Me.RTB_21.Image = CType(resources.GetObject("RTB_21.Image"), System.Drawing.Image)
        Me.RTB_21.Location = New System.Drawing.Point(304, 6)
        Me.RTB_21.Name = "RTB_21"
        Me.RTB_21.Size = New System.Drawing.Size(25, 23)
        Me.RTB_21.TabIndex = 91
        Me.ToolTip1.SetToolTip(Me.RTB_21, "SuperScript")
        '
        'RTB_20
        '
        Me.RTB_20.FlatAppearance.BorderSize = 0
        Me.RTB_20.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RTB_20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTB_20.ForeColor = System.Drawing.Color.Black
        Me.RTB_20.Image = CType(resources.GetObject("RTB_20.Image"), System.Drawing.Image)
        Me.RTB_20.Location = New System.Drawing.Point(280, 6)
        Me.RTB_20.Name = "RTB_20"
        Me.RTB_20.Size = New System.Drawing.Size(24, 23)
        Me.RTB_20.TabIndex = 90
        Me.ToolTip1.SetToolTip(Me.RTB_20, "SubScript")
        '
        'RTB_19
        '
        Me.RTB_19.FlatAppearance.BorderSize = 0
        Me.RTB_19.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RTB_19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTB_19.ForeColor = System.Drawing.Color.Black
        Me.RTB_19.Image = CType(resources.GetObject("RTB_19.Image"), System.Drawing.Image)
        Me.RTB_19.Location = New System.Drawing.Point(392, 6)
        Me.RTB_19.Name = "RTB_19"
        Me.RTB_19.Size = New System.Drawing.Size(25, 23)
        Me.RTB_19.TabIndex = 89
        Me.ToolTip1.SetToolTip(Me.RTB_19, "Numbering")
        Me.RTB_19.Visible = False
        '
        'RTB_18
        '
        Me.RTB_18.FlatAppearance.BorderSize = 0
        Me.RTB_18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RTB_18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTB_18.ForeColor = System.Drawing.Color.Black
        Me.RTB_18.Image = CType(resources.GetObject("RTB_18.Image"), System.Drawing.Image)
        Me.RTB_18.Location = New System.Drawing.Point(200, 6)
        Me.RTB_18.Name = "RTB_18"
        Me.RTB_18.Size = New System.Drawing.Size(24, 23)
        Me.RTB_18.TabIndex = 88
        Me.ToolTip1.SetToolTip(Me.RTB_18, "Bullets")
        '
        'RTB_16
        '
        Me.RTB_16.FlatAppearance.BorderSize = 0
        Me.RTB_16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RTB_16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTB_16.ForeColor = System.Drawing.Color.Black
        Me.RTB_16.Image = CType(resources.GetObject("RTB_16.Image"), System.Drawing.Image)
        Me.RTB_16.Location = New System.Drawing.Point(136, 6)
        Me.RTB_16.Name = "RTB_16"
        Me.RTB_16.Size = New System.Drawing.Size(25, 23)
        Me.RTB_16.TabIndex = 86
        Me.ToolTip1.SetToolTip(Me.RTB_16, "Decrease Indent")
        '
        'RTB_15
        '
        Me.RTB_15.FlatAppearance.BorderSize = 0
        Me.RTB_15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RTB_15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTB_15.ForeColor = System.Drawing.Color.Black
        Me.RTB_15.Image = CType(resources.GetObject("RTB_15.Image"), System.Drawing.Image)
        Me.RTB_15.Location = New System.Drawing.Point(112, 6)
        Me.RTB_15.Name = "RTB_15"
        Me.RTB_15.Size = New System.Drawing.Size(24, 23)
        Me.RTB_15.TabIndex = 85
        Me.ToolTip1.SetToolTip(Me.RTB_15, "Increase Indent")
        '
        'RTB_13
        '
        Me.RTB_13.FlatAppearance.BorderSize = 0
        Me.RTB_13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RTB_13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTB_13.ForeColor = System.Drawing.Color.Black
        Me.RTB_13.Image = CType(resources.GetObject("RTB_13.Image"), System.Drawing.Image)
        Me.RTB_13.Location = New System.Drawing.Point(56, 6)
        Me.RTB_13.Name = "RTB_13"
        Me.RTB_13.Size = New System.Drawing.Size(25, 23)
        Me.RTB_13.TabIndex = 83
        Me.ToolTip1.SetToolTip(Me.RTB_13, "Align Right")
        '
        'RTB_14
        '
        Me.RTB_14.FlatAppearance.BorderSize = 0
        Me.RTB_14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RTB_14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTB_14.ForeColor = System.Drawing.Color.Black
        Me.RTB_14.Image = CType(resources.GetObject("RTB_14.Image"), System.Drawing.Image)
        Me.RTB_14.Location = New System.Drawing.Point(80, 6)
        Me.RTB_14.Name = "RTB_14"
        Me.RTB_14.Size = New System.Drawing.Size(25, 23)
        Me.RTB_14.TabIndex = 84
        Me.ToolTip1.SetToolTip(Me.RTB_14, "Justify")
        Me.RTB_14.Visible = False
        '
        'RTB_12
        '
        Me.RTB_12.FlatAppearance.BorderSize = 0
        Me.RTB_12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RTB_12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTB_12.ForeColor = System.Drawing.Color.Black
        Me.RTB_12.Image = CType(resources.GetObject("RTB_12.Image"), System.Drawing.Image)
        Me.RTB_12.Location = New System.Drawing.Point(32, 6)
        Me.RTB_12.Name = "RTB_12"
        Me.RTB_12.Size = New System.Drawing.Size(25, 23)
        Me.RTB_12.TabIndex = 82
        Me.ToolTip1.SetToolTip(Me.RTB_12, "Align Center")
        '
        'RTB_11
        '
        Me.RTB_11.FlatAppearance.BorderSize = 0
        Me.RTB_11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RTB_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTB_11.ForeColor = System.Drawing.Color.Black
        Me.RTB_11.Image = CType(resources.GetObject("RTB_11.Image"), System.Drawing.Image)
        Me.RTB_11.Location = New System.Drawing.Point(8, 6)
        Me.RTB_11.Name = "RTB_11"
        Me.RTB_11.Size = New System.Drawing.Size(24, 23)
        Me.RTB_11.TabIndex = 81
        Me.ToolTip1.SetToolTip(Me.RTB_11, "Align Left")
        '
        'SimpleTabPage2
        '
        Me.SimpleTabPage2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.SimpleTabPage2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.SimpleTabPage2.Controls.Add(Me.RTB_35)
        Me.SimpleTabPage2.Controls.Add(Me.cmbFontSize)
        Me.SimpleTabPage2.Controls.Add(Me.cmbFontName)
        Me.SimpleTabPage2.Controls.Add(Me.RTB_27)
        Me.SimpleTabPage2.Controls.Add(Me.RTB_26)
        Me.SimpleTabPage2.Controls.Add(Me.RTB_24)
        Me.SimpleTabPage2.Controls.Add(Me.RTB_25)
        Me.SimpleTabPage2.Controls.Add(Me.RTB_23)
        Me.SimpleTabPage2.Controls.Add(Me.RTB_22)
        Me.SimpleTabPage2.Location = New System.Drawing.Point(0, 0)
        Me.SimpleTabPage2.Name = "SimpleTabPage2"
        Me.SimpleTabPage2.Size = New System.Drawing.Size(15296, 0)
        Me.SimpleTabPage2.TabIndex = 1
        Me.SimpleTabPage2.Text = "Font"
        '
        'RTB_35
        '
        Me.RTB_35.FlatAppearance.BorderSize = 0
        Me.RTB_35.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RTB_35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTB_35.ForeColor = System.Drawing.Color.Black
        Me.RTB_35.Image = CType(resources.GetObject("RTB_35.Image"), System.Drawing.Image)
        Me.RTB_35.Location = New System.Drawing.Point(168, 6)
        Me.RTB_35.Name = "RTB_35"
        Me.RTB_35.Size = New System.Drawing.Size(25, 23)
        Me.RTB_35.TabIndex = 91
        Me.ToolTip1.SetToolTip(Me.RTB_35, "ProperCase")
        '
        'cmbFontSize
        '
        Me.cmbFontSize.Items.AddRange(New Object() {"8", "9", "10", "11", "12", "14", "16", "18", "20", "22", "24", "26", "28", "36", "48", "72"})
        Me.cmbFontSize.Location = New System.Drawing.Point(352, 6)
        Me.cmbFontSize.Name = "cmbFontSize"
        Me.cmbFontSize.Size = New System.Drawing.Size(48, 21)
        Me.cmbFontSize.TabIndex = 90
        Me.ToolTip1.SetToolTip(Me.cmbFontSize, "Font Size")
        '
        'cmbFontName
        '
        Me.cmbFontName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFontName.Location = New System.Drawing.Point(200, 6)
        Me.cmbFontName.Name = "cmbFontName"
        Me.cmbFontName.Size = New System.Drawing.Size(144, 21)
        Me.cmbFontName.TabIndex = 89
        Me.ToolTip1.SetToolTip(Me.cmbFontName, "Font Names")
        '
        'RTB_27
        '
        Me.RTB_27.FlatAppearance.BorderSize = 0
        Me.RTB_27.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RTB_27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTB_27.ForeColor = System.Drawing.Color.Black
        Me.RTB_27.Image = CType(resources.GetObject("RTB_27.Image"), System.Drawing.Image)
        Me.RTB_27.Location = New System.Drawing.Point(144, 6)
        Me.RTB_27.Name = "RTB_27"
        Me.RTB_27.Size = New System.Drawing.Size(25, 23)
        Me.RTB_27.TabIndex = 88
        Me.ToolTip1.SetToolTip(Me.RTB_27, "LowerCase")
        '
        'RTB_26
        '
        Me.RTB_26.FlatAppearance.BorderSize = 0
        Me.RTB_26.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RTB_26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTB_26.ForeColor = System.Drawing.Color.Black
        Me.RTB_26.Image = CType(resources.GetObject("RTB_26.Image"), System.Drawing.Image)
        Me.RTB_26.Location = New System.Drawing.Point(120, 6)
        Me.RTB_26.Name = "RTB_26"
        Me.RTB_26.Size = New System.Drawing.Size(24, 23)
        Me.RTB_26.TabIndex = 87
        Me.ToolTip1.SetToolTip(Me.RTB_26, "UpperCase")
        '
        'RTB_24
        '
        Me.RTB_24.FlatAppearance.BorderSize = 0
        Me.RTB_24.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RTB_24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTB_24.ForeColor = System.Drawing.Color.Black
        Me.RTB_24.Image = CType(resources.GetObject("RTB_24.Image"), System.Drawing.Image)
        Me.RTB_24.Location = New System.Drawing.Point(64, 6)
        Me.RTB_24.Name = "RTB_24"
        Me.RTB_24.Size = New System.Drawing.Size(24, 23)
        Me.RTB_24.TabIndex = 85
        Me.ToolTip1.SetToolTip(Me.RTB_24, "Italic")
        '
        'RTB_25
        '
        Me.RTB_25.FlatAppearance.BorderSize = 0
        Me.RTB_25.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RTB_25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTB_25.ForeColor = System.Drawing.Color.Black
        Me.RTB_25.Image = CType(resources.GetObject("RTB_25.Image"), System.Drawing.Image)
        Me.RTB_25.Location = New System.Drawing.Point(88, 6)
        Me.RTB_25.Name = "RTB_25"
        Me.RTB_25.Size = New System.Drawing.Size(25, 23)
        Me.RTB_25.TabIndex = 86
        Me.ToolTip1.SetToolTip(Me.RTB_25, "Underline")
        '
        'RTB_23
        '
        Me.RTB_23.FlatAppearance.BorderSize = 0
        Me.RTB_23.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RTB_23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTB_23.ForeColor = System.Drawing.Color.Black
        Me.RTB_23.Image = CType(resources.GetObject("RTB_23.Image"), System.Drawing.Image)
        Me.RTB_23.Location = New System.Drawing.Point(40, 6)
        Me.RTB_23.Name = "RTB_23"
        Me.RTB_23.Size = New System.Drawing.Size(25, 23)
        Me.RTB_23.TabIndex = 84
        Me.ToolTip1.SetToolTip(Me.RTB_23, "Bold")
        '
        'RTB_22
        '
        Me.RTB_22.FlatAppearance.BorderSize = 0
        Me.RTB_22.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RTB_22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTB_22.ForeColor = System.Drawing.Color.Black
        Me.RTB_22.Image = CType(resources.GetObject("RTB_22.Image"), System.Drawing.Image)
        Me.RTB_22.Location = New System.Drawing.Point(8, 6)
        Me.RTB_22.Name = "RTB_22"
        Me.RTB_22.Size = New System.Drawing.Size(24, 23)
        Me.RTB_22.TabIndex = 83
        Me.ToolTip1.SetToolTip(Me.RTB_22, "Font Dialog")
        '
        'SimpleTabPage3
        '
        Me.SimpleTabPage3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.SimpleTabPage3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.SimpleTabPage3.Controls.Add(Me.RTB_33)
        Me.SimpleTabPage3.Controls.Add(Me.RTB_30)
        Me.SimpleTabPage3.Controls.Add(Me.RTB_31)
        Me.SimpleTabPage3.Controls.Add(Me.RTB_29)
        Me.SimpleTabPage3.Location = New System.Drawing.Point(0, 0)
        Me.SimpleTabPage3.Name = "SimpleTabPage3"
        Me.SimpleTabPage3.Size = New System.Drawing.Size(15296, 0)
        Me.SimpleTabPage3.TabIndex = 2
        Me.SimpleTabPage3.Text = "Insert"
        '
        'RTB_33
        '
        Me.RTB_33.FlatAppearance.BorderSize = 0
        Me.RTB_33.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RTB_33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTB_33.ForeColor = System.Drawing.Color.Black
        Me.RTB_33.Image = CType(resources.GetObject("RTB_33.Image"), System.Drawing.Image)
        Me.RTB_33.Location = New System.Drawing.Point(63, 6)
        Me.RTB_33.Name = "RTB_33"
        Me.RTB_33.Size = New System.Drawing.Size(25, 23)
        Me.RTB_33.TabIndex = 75
        Me.ToolTip1.SetToolTip(Me.RTB_33, "Insert Symbols")
        '
        'RTB_30
        '
        Me.RTB_30.FlatAppearance.BorderSize = 0
        Me.RTB_30.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RTB_30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTB_30.ForeColor = System.Drawing.Color.Black
        Me.RTB_30.Image = CType(resources.GetObject("RTB_30.Image"), System.Drawing.Image)
        Me.RTB_30.Location = New System.Drawing.Point(32, 6)
        Me.RTB_30.Name = "RTB_30"
        Me.RTB_30.Size = New System.Drawing.Size(25, 23)
        Me.RTB_30.TabIndex = 73
        Me.ToolTip1.SetToolTip(Me.RTB_30, "Image From File")
        '
        'RTB_31
        '
        Me.RTB_31.FlatAppearance.BorderSize = 0
        Me.RTB_31.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RTB_31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTB_31.ForeColor = System.Drawing.Color.Black
        Me.RTB_31.Image = CType(resources.GetObject("RTB_31.Image"), System.Drawing.Image)
        Me.RTB_31.Location = New System.Drawing.Point(138, 5)
        Me.RTB_31.Name = "RTB_31"
        Me.RTB_31.Size = New System.Drawing.Size(25, 23)
        Me.RTB_31.TabIndex = 74
        Me.RTB_31.Visible = False
        '
        'RTB_29
        '
        Me.RTB_29.FlatAppearance.BorderSize = 0
        Me.RTB_29.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RTB_29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTB_29.ForeColor = System.Drawing.Color.Black
        Me.RTB_29.Image = CType(resources.GetObject("RTB_29.Image"), System.Drawing.Image)
        Me.RTB_29.Location = New System.Drawing.Point(8, 6)
        Me.RTB_29.Name = "RTB_29"
        Me.RTB_29.Size = New System.Drawing.Size(24, 23)
        Me.RTB_29.TabIndex = 72
        Me.ToolTip1.SetToolTip(Me.RTB_29, "Clip Art")
        '
        'OFD
        '
        Me.OFD.Filter = "RichText Files|*.rtf"
        '
        'PrintDialog1
        '
        Me.PrintDialog1.Document = Me.PrintDocument1
        '
        'PageSetupDialog1
        '
        Me.PageSetupDialog1.Document = Me.PrintDocument1
        Me.PageSetupDialog1.MinMargins = New System.Drawing.Printing.Margins(1, 1, 1, 1)
        '
        'SFD
        '
        Me.SFD.Filter = "RichText Files|*.rtf"
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Document = Me.PrintDocument1
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'tmrImage
        '
        Me.tmrImage.Interval = 500
        '
        'OFD_Image
        '
        Me.OFD_Image.Filter = "Bitmap Files|*.bmp|Jpg Files|*.jpg|Gif Files|*.gif|All Image Files|*.bmp; *.jpg; *." & _
            "gif"
        '
        'pbQuestion
        '
        Me.pbQuestion.BackGradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.pbQuestion.BackSigmaMode = SPB.SmoothProgressBar.SigmaMode.Down
        Me.pbQuestion.BarGradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.pbQuestion.BarSigmaMode = SPB.SmoothProgressBar.SigmaMode.Down
        Me.pbQuestion.Location = New System.Drawing.Point(8, 695)
        Me.pbQuestion.Name = "pbQuestion"
        Me.pbQuestion.Size = New System.Drawing.Size(977, 24)
        Me.pbQuestion.TabIndex = 89
        '
        'LinkLabel1
        '
        Me.LinkLabel1.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel1.Location = New System.Drawing.Point(8, 448)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(100, 23)
        Me.LinkLabel1.TabIndex = 90
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Output"
        Me.LinkLabel1.Visible = False
        '
        'PagesPanel
        '
        Me.PagesPanel.BackColor = System.Drawing.Color.Transparent
        Me.PagesPanel.Controls.Add(Me.QuestionsPerPageTextBox)
        Me.PagesPanel.Controls.Add(Me.Label16)
        Me.PagesPanel.Location = New System.Drawing.Point(490, 595)
        Me.PagesPanel.Name = "PagesPanel"
        Me.PagesPanel.Size = New System.Drawing.Size(158, 22)
        Me.PagesPanel.TabIndex = 96
        Me.PagesPanel.Visible = False
        '
        'QuestionsPerPageTextBox
        '
        Me.QuestionsPerPageTextBox.Location = New System.Drawing.Point(127, 1)
        Me.QuestionsPerPageTextBox.Name = "QuestionsPerPageTextBox"
        Me.QuestionsPerPageTextBox.Size = New System.Drawing.Size(30, 20)
        Me.QuestionsPerPageTextBox.TabIndex = 101
        Me.QuestionsPerPageTextBox.Text = "20"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Gray
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label16.Location = New System.Drawing.Point(0, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(127, 21)
        Me.Label16.TabIndex = 100
        Me.Label16.Text = "Questions per Page:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'StatusProgressBar
        '
        Me.StatusProgressBar.Location = New System.Drawing.Point(89, 704)
        Me.StatusProgressBar.Name = "StatusProgressBar"
        Me.StatusProgressBar.Size = New System.Drawing.Size(262, 23)
        Me.StatusProgressBar.TabIndex = 113
        '
        'frmQSelection
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1024, 748)
        Me.Controls.Add(Me.PagesPanel)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.pnlFirst)
        Me.Controls.Add(Me.pnlSecond)
        Me.Controls.Add(Me.SimpleTabControl1)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.pbQuestion)
        Me.Controls.Add(Me.DataGrid1)
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(23, Byte), Integer))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmQSelection"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Question Paper Preparation"
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenu2.ResumeLayout(False)
        Me.pnlFirst.ResumeLayout(False)
        Me.pnlFirst.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSecond.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.SimpleTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SimpleTabPage1.ResumeLayout(False)
        Me.SimpleTabPage2.ResumeLayout(False)
        Me.SimpleTabPage3.ResumeLayout(False)
        Me.PagesPanel.ResumeLayout(False)
        Me.PagesPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
