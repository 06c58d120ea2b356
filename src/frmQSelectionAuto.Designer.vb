Partial Class frmQSelectionAuto
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmQSelectionAuto))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.pnlControls = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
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
        Me.SaveNamesComboBox = New System.Windows.Forms.ComboBox
        Me.ExamWiseRadioButton = New System.Windows.Forms.RadioButton
        Me.SectionWiseRadioButton = New System.Windows.Forms.RadioButton
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.SubjectListView = New System.Windows.Forms.ListView
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.TotalMarksTextBox = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.llblExport = New System.Windows.Forms.LinkLabel
        Me.QNoCheckBox = New System.Windows.Forms.CheckBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.WithAnswersRadioButton = New System.Windows.Forms.RadioButton
        Me.WithoutAnswersRadioButton = New System.Windows.Forms.RadioButton
        Me.FontSizeComboBox = New System.Windows.Forms.ComboBox
        Me.FontComboBox = New System.Windows.Forms.ComboBox
        Me.TimeTextBox = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.lblFirstNext = New System.Windows.Forms.LinkLabel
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
        Me.QPriority = New System.Windows.Forms.DataGridViewButtonColumn
        Me.Chapters = New System.Windows.Forms.DataGridViewButtonColumn
        Me.QTypes = New System.Windows.Forms.DataGridViewButtonColumn
        Me.QPriorityValue = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ChaptersValue = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QTypesValue = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Mode = New System.Windows.Forms.DataGridViewButtonColumn
        Me.ModeValue = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.pnlSecond = New System.Windows.Forms.Panel
        Me.lblSecondNext = New System.Windows.Forms.LinkLabel
        Me.Button1 = New SkinButton(Me.components)
        Me.lblSecondBack = New System.Windows.Forms.LinkLabel
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Menu1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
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
        Me.StatusProgressBar = New System.Windows.Forms.ProgressBar
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenu2.SuspendLayout()
        Me.pnlFirst.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSecond.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlControls
        '
        Me.pnlControls.AutoScroll = True
        Me.pnlControls.Location = New System.Drawing.Point(0, 28)
        Me.pnlControls.Name = "pnlControls"
        Me.pnlControls.Size = New System.Drawing.Size(976, 320)
        Me.pnlControls.TabIndex = 32
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Gray
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label1.Location = New System.Drawing.Point(24, 8)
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
        Me.Label2.Location = New System.Drawing.Point(72, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(688, 21)
        Me.Label2.TabIndex = 34
        Me.Label2.Text = "Question"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Gray
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label6.Location = New System.Drawing.Point(224, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(230, 21)
        Me.Label6.TabIndex = 41
        Me.Label6.Text = "Subject:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SubjectComboBox
        '
        Me.SubjectComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SubjectComboBox.Location = New System.Drawing.Point(956, 9)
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
        Me.StandardComboBox.Size = New System.Drawing.Size(104, 21)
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
        Me.Label8.Size = New System.Drawing.Size(104, 21)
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
        Me.Label5.Location = New System.Drawing.Point(470, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(232, 21)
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
        Me.Label10.Location = New System.Drawing.Point(777, 10)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(51, 20)
        Me.Label10.TabIndex = 51
        Me.Label10.Text = "No Sec"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNoSection
        '
        Me.txtNoSection.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNoSection.Location = New System.Drawing.Point(777, 29)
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
        Me.DataGrid1.Location = New System.Drawing.Point(16, 497)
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
        Me.Label3.Location = New System.Drawing.Point(0, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 21)
        Me.Label3.TabIndex = 55
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ExamNameComboBox
        '
        Me.ExamNameComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ExamNameComboBox.Location = New System.Drawing.Point(470, 29)
        Me.ExamNameComboBox.Name = "ExamNameComboBox"
        Me.ExamNameComboBox.Size = New System.Drawing.Size(232, 21)
        Me.ExamNameComboBox.TabIndex = 58
        '
        'pnlFirst
        '
        Me.pnlFirst.BackColor = System.Drawing.Color.Transparent
        Me.pnlFirst.Controls.Add(Me.StatusProgressBar)
        Me.pnlFirst.Controls.Add(Me.Label25)
        Me.pnlFirst.Controls.Add(Me.SaveNamesComboBox)
        Me.pnlFirst.Controls.Add(Me.ExamWiseRadioButton)
        Me.pnlFirst.Controls.Add(Me.SectionWiseRadioButton)
        Me.pnlFirst.Controls.Add(Me.Label24)
        Me.pnlFirst.Controls.Add(Me.Label13)
        Me.pnlFirst.Controls.Add(Me.Label14)
        Me.pnlFirst.Controls.Add(Me.SubjectListView)
        Me.pnlFirst.Controls.Add(Me.TotalMarksTextBox)
        Me.pnlFirst.Controls.Add(Me.Label18)
        Me.pnlFirst.Controls.Add(Me.llblExport)
        Me.pnlFirst.Controls.Add(Me.QNoCheckBox)
        Me.pnlFirst.Controls.Add(Me.Panel1)
        Me.pnlFirst.Controls.Add(Me.FontSizeComboBox)
        Me.pnlFirst.Controls.Add(Me.FontComboBox)
        Me.pnlFirst.Controls.Add(Me.TimeTextBox)
        Me.pnlFirst.Controls.Add(Me.Label11)
        Me.pnlFirst.Controls.Add(Me.lblFirstNext)
        Me.pnlFirst.Controls.Add(Me.Label6)
        Me.pnlFirst.Controls.Add(Me.Label9)
        Me.pnlFirst.Controls.Add(Me.MediumComboBox)
        Me.pnlFirst.Controls.Add(Me.Label8)
        Me.pnlFirst.Controls.Add(Me.StandardComboBox)
        Me.pnlFirst.Controls.Add(Me.SubjectComboBox)
        Me.pnlFirst.Controls.Add(Me.btnStart)
        Me.pnlFirst.Controls.Add(Me.ExamNameComboBox)
        Me.pnlFirst.Controls.Add(Me.txtNoSection)
        Me.pnlFirst.Controls.Add(Me.Label10)
        Me.pnlFirst.Controls.Add(Me.Label5)
        Me.pnlFirst.Controls.Add(Me.btnSearch)
        Me.pnlFirst.Location = New System.Drawing.Point(8, 12)
        Me.pnlFirst.Name = "pnlFirst"
        Me.pnlFirst.Size = New System.Drawing.Size(980, 475)
        Me.pnlFirst.TabIndex = 85
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Gray
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label25.Location = New System.Drawing.Point(497, 65)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(207, 20)
        Me.Label25.TabIndex = 120
        Me.Label25.Text = "Saved Blue Print:"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label25.Visible = False
        '
        'SaveNamesComboBox
        '
        Me.SaveNamesComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SaveNamesComboBox.FormattingEnabled = True
        Me.SaveNamesComboBox.Location = New System.Drawing.Point(497, 83)
        Me.SaveNamesComboBox.Name = "SaveNamesComboBox"
        Me.SaveNamesComboBox.Size = New System.Drawing.Size(207, 21)
        Me.SaveNamesComboBox.TabIndex = 119
        Me.SaveNamesComboBox.Visible = False
        '
        'ExamWiseRadioButton
        '
        Me.ExamWiseRadioButton.AutoSize = True
        Me.ExamWiseRadioButton.Checked = True
        Me.ExamWiseRadioButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ExamWiseRadioButton.Location = New System.Drawing.Point(238, 433)
        Me.ExamWiseRadioButton.Name = "ExamWiseRadioButton"
        Me.ExamWiseRadioButton.Size = New System.Drawing.Size(87, 17)
        Me.ExamWiseRadioButton.TabIndex = 118
        Me.ExamWiseRadioButton.TabStop = True
        Me.ExamWiseRadioButton.Text = "Exam Wise"
        Me.ExamWiseRadioButton.UseVisualStyleBackColor = True
        '
        'SectionWiseRadioButton
        '
        Me.SectionWiseRadioButton.AutoSize = True
        Me.SectionWiseRadioButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SectionWiseRadioButton.Location = New System.Drawing.Point(133, 433)
        Me.SectionWiseRadioButton.Name = "SectionWiseRadioButton"
        Me.SectionWiseRadioButton.Size = New System.Drawing.Size(100, 17)
        Me.SectionWiseRadioButton.TabIndex = 117
        Me.SectionWiseRadioButton.Text = "Section Wise"
        Me.SectionWiseRadioButton.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Gray
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label24.Location = New System.Drawing.Point(8, 431)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(119, 21)
        Me.Label24.TabIndex = 116
        Me.Label24.Text = "Question Serial No:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Gray
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label13.Location = New System.Drawing.Point(8, 401)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(73, 21)
        Me.Label13.TabIndex = 112
        Me.Label13.Text = "Output:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Gray
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label14.Location = New System.Drawing.Point(8, 371)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(119, 21)
        Me.Label14.TabIndex = 111
        Me.Label14.Text = "Font Name && Size:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SubjectListView
        '
        Me.SubjectListView.CheckBoxes = True
        Me.SubjectListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader5, Me.ColumnHeader6})
        Me.SubjectListView.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.SubjectListView.Location = New System.Drawing.Point(224, 28)
        Me.SubjectListView.Name = "SubjectListView"
        Me.SubjectListView.Size = New System.Drawing.Size(230, 119)
        Me.SubjectListView.TabIndex = 110
        Me.SubjectListView.UseCompatibleStateImageBehavior = False
        Me.SubjectListView.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Subject"
        Me.ColumnHeader5.Width = 200
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Id"
        Me.ColumnHeader6.Width = 0
        '
        'TotalMarksTextBox
        '
        Me.TotalMarksTextBox.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TotalMarksTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TotalMarksTextBox.Location = New System.Drawing.Point(896, 363)
        Me.TotalMarksTextBox.MaxLength = 2
        Me.TotalMarksTextBox.Name = "TotalMarksTextBox"
        Me.TotalMarksTextBox.ReadOnly = True
        Me.TotalMarksTextBox.Size = New System.Drawing.Size(77, 20)
        Me.TotalMarksTextBox.TabIndex = 109
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Gray
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label18.Location = New System.Drawing.Point(816, 363)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(81, 20)
        Me.Label18.TabIndex = 108
        Me.Label18.Text = "Total Marks:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'llblExport
        '
        Me.llblExport.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llblExport.Image = CType(resources.GetObject("llblExport.Image"), System.Drawing.Image)
        Me.llblExport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.llblExport.Location = New System.Drawing.Point(892, 391)
        Me.llblExport.Name = "llblExport"
        Me.llblExport.Size = New System.Drawing.Size(96, 24)
        Me.llblExport.TabIndex = 89
        Me.llblExport.TabStop = True
        Me.llblExport.Text = "Export"
        Me.llblExport.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'QNoCheckBox
        '
        Me.QNoCheckBox.AutoSize = True
        Me.QNoCheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QNoCheckBox.Location = New System.Drawing.Point(351, 434)
        Me.QNoCheckBox.Name = "QNoCheckBox"
        Me.QNoCheckBox.Size = New System.Drawing.Size(109, 17)
        Me.QNoCheckBox.TabIndex = 106
        Me.QNoCheckBox.Text = "Continue Q.No"
        Me.QNoCheckBox.UseVisualStyleBackColor = True
        Me.QNoCheckBox.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.WithAnswersRadioButton)
        Me.Panel1.Controls.Add(Me.WithoutAnswersRadioButton)
        Me.Panel1.Location = New System.Drawing.Point(84, 401)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(260, 25)
        Me.Panel1.TabIndex = 98
        '
        'WithAnswersRadioButton
        '
        Me.WithAnswersRadioButton.AutoSize = True
        Me.WithAnswersRadioButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WithAnswersRadioButton.Location = New System.Drawing.Point(3, 3)
        Me.WithAnswersRadioButton.Name = "WithAnswersRadioButton"
        Me.WithAnswersRadioButton.Size = New System.Drawing.Size(102, 17)
        Me.WithAnswersRadioButton.TabIndex = 96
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
        Me.WithoutAnswersRadioButton.TabIndex = 97
        Me.WithoutAnswersRadioButton.TabStop = True
        Me.WithoutAnswersRadioButton.Text = "Without Answers"
        Me.WithoutAnswersRadioButton.UseVisualStyleBackColor = True
        '
        'FontSizeComboBox
        '
        Me.FontSizeComboBox.FormattingEnabled = True
        Me.FontSizeComboBox.Items.AddRange(New Object() {"8", "9", "10", "11", "12", "14", "16", "18", "20", "22", "24", "26", "28", "36", "48", "72"})
        Me.FontSizeComboBox.Location = New System.Drawing.Point(344, 371)
        Me.FontSizeComboBox.Name = "FontSizeComboBox"
        Me.FontSizeComboBox.Size = New System.Drawing.Size(51, 21)
        Me.FontSizeComboBox.TabIndex = 95
        Me.FontSizeComboBox.Text = "12"
        '
        'FontComboBox
        '
        Me.FontComboBox.FormattingEnabled = True
        Me.FontComboBox.Location = New System.Drawing.Point(127, 371)
        Me.FontComboBox.Name = "FontComboBox"
        Me.FontComboBox.Size = New System.Drawing.Size(217, 21)
        Me.FontComboBox.TabIndex = 92
        '
        'TimeTextBox
        '
        Me.TimeTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TimeTextBox.Location = New System.Drawing.Point(717, 29)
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
        Me.Label11.Location = New System.Drawing.Point(717, 10)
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
        Me.lblFirstNext.Location = New System.Drawing.Point(717, 418)
        Me.lblFirstNext.Name = "lblFirstNext"
        Me.lblFirstNext.Size = New System.Drawing.Size(88, 24)
        Me.lblFirstNext.TabIndex = 88
        Me.lblFirstNext.TabStop = True
        Me.lblFirstNext.Text = "Next"
        Me.lblFirstNext.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblFirstNext.Visible = False
        '
        'btnStart
        '
        Me.btnStart.FlatAppearance.BorderSize = 0
        Me.btnStart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStart.ForeColor = System.Drawing.Color.Black
        Me.btnStart.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnStart.Location = New System.Drawing.Point(838, 27)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(66, 23)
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
        Me.btnSearch.Location = New System.Drawing.Point(448, 408)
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
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SectionName, Me.NoQ, Me.Choice, Me.MMarks, Me.SelQ, Me.MainSection, Me.Q_Order, Me.SubHeading, Me.SecMarks, Me.QPriority, Me.Chapters, Me.QTypes, Me.QPriorityValue, Me.ChaptersValue, Me.QTypesValue, Me.Mode, Me.ModeValue})
        Me.DataGridView1.ContextMenuStrip = Me.ContextMenu2
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(23, Byte), Integer))
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView1.Location = New System.Drawing.Point(16, 165)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(965, 201)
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
        Me.MMarks.Width = 75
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
        Me.SubHeading.Width = 250
        '
        'SecMarks
        '
        Me.SecMarks.DataPropertyName = "SecMarks"
        Me.SecMarks.HeaderText = "Sec.Marks"
        Me.SecMarks.Name = "SecMarks"
        Me.SecMarks.Width = 75
        '
        'QPriority
        '
        Me.QPriority.DataPropertyName = "QPriority"
        Me.QPriority.HeaderText = "Q.Priority"
        Me.QPriority.Name = "QPriority"
        Me.QPriority.Width = 70
        '
        'Chapters
        '
        Me.Chapters.DataPropertyName = "Chapters"
        Me.Chapters.HeaderText = "Chapters"
        Me.Chapters.Name = "Chapters"
        Me.Chapters.Width = 70
        '
        'QTypes
        '
        Me.QTypes.DataPropertyName = "QTypes"
        Me.QTypes.HeaderText = "Q.Types"
        Me.QTypes.Name = "QTypes"
        Me.QTypes.Width = 70
        '
        'QPriorityValue
        '
        Me.QPriorityValue.DataPropertyName = "QPriorityValue"
        Me.QPriorityValue.HeaderText = "QPriorityValue"
        Me.QPriorityValue.Name = "QPriorityValue"
        Me.QPriorityValue.Visible = False
        '
        'ChaptersValue
        '
        Me.ChaptersValue.DataPropertyName = "ChaptersValue"
        Me.ChaptersValue.HeaderText = "ChaptersValue"
        Me.ChaptersValue.Name = "ChaptersValue"
        Me.ChaptersValue.Visible = False
        '
        'QTypesValue
        '
        Me.QTypesValue.DataPropertyName = "QTypesValue"
        Me.QTypesValue.HeaderText = "QTypesValue"
        Me.QTypesValue.Name = "QTypesValue"
        Me.QTypesValue.Visible = False
        '
        'Mode
        '
        Me.Mode.DataPropertyName = "Mode"
        Me.Mode.HeaderText = "Mode"
        Me.Mode.Name = "Mode"
        Me.Mode.Width = 50
        '
        'ModeValue
        '
        Me.ModeValue.DataPropertyName = "ModeValue"
        Me.ModeValue.HeaderText = "ModeValue"
        Me.ModeValue.Name = "ModeValue"
        Me.ModeValue.Visible = False
        '
        'pnlSecond
        '
        Me.pnlSecond.BackColor = System.Drawing.Color.Transparent
        Me.pnlSecond.Controls.Add(Me.lblSecondNext)
        Me.pnlSecond.Controls.Add(Me.Label2)
        Me.pnlSecond.Controls.Add(Me.Label1)
        Me.pnlSecond.Controls.Add(Me.pnlControls)
        Me.pnlSecond.Controls.Add(Me.Label3)
        Me.pnlSecond.Controls.Add(Me.Button1)
        Me.pnlSecond.Controls.Add(Me.lblSecondBack)
        Me.pnlSecond.Location = New System.Drawing.Point(8, 4)
        Me.pnlSecond.Name = "pnlSecond"
        Me.pnlSecond.Size = New System.Drawing.Size(980, 355)
        Me.pnlSecond.TabIndex = 86
        Me.pnlSecond.Visible = False
        '
        'lblSecondNext
        '
        Me.lblSecondNext.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSecondNext.Image = CType(resources.GetObject("lblSecondNext.Image"), System.Drawing.Image)
        Me.lblSecondNext.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSecondNext.Location = New System.Drawing.Point(677, 536)
        Me.lblSecondNext.Name = "lblSecondNext"
        Me.lblSecondNext.Size = New System.Drawing.Size(88, 24)
        Me.lblSecondNext.TabIndex = 89
        Me.lblSecondNext.TabStop = True
        Me.lblSecondNext.Text = "Next"
        Me.lblSecondNext.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button1
        '
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Button1.Location = New System.Drawing.Point(552, 520)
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
        Me.lblSecondBack.Location = New System.Drawing.Point(5, 536)
        Me.lblSecondBack.Name = "lblSecondBack"
        Me.lblSecondBack.Size = New System.Drawing.Size(104, 24)
        Me.lblSecondBack.TabIndex = 87
        Me.lblSecondBack.TabStop = True
        Me.lblSecondBack.Text = "Back"
        Me.lblSecondBack.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSecondBack.Visible = False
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
        Me.OFD_Image.Filter = "Bitmap Files|*.bmp|Jpg Files|*.jpg|Gif Files|*.gif|All Image Files|*.bmp; *.jpg; *" & _
            ".gif"
        '
        'pbQuestion
        '
        Me.pbQuestion.BackGradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.pbQuestion.BackSigmaMode = SPB.SmoothProgressBar.SigmaMode.Sigma2
        Me.pbQuestion.BarGradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.pbQuestion.BarSigmaMode = SPB.SmoothProgressBar.SigmaMode.Sigma2
        Me.pbQuestion.Location = New System.Drawing.Point(8, 539)
        Me.pbQuestion.Name = "pbQuestion"
        Me.pbQuestion.Size = New System.Drawing.Size(776, 24)
        Me.pbQuestion.TabIndex = 89
        Me.pbQuestion.Visible = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel1.Location = New System.Drawing.Point(8, 479)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(100, 23)
        Me.LinkLabel1.TabIndex = 90
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Output"
        Me.LinkLabel1.Visible = False
        '
        'StatusProgressBar
        '
        Me.StatusProgressBar.Location = New System.Drawing.Point(479, 429)
        Me.StatusProgressBar.Name = "StatusProgressBar"
        Me.StatusProgressBar.Size = New System.Drawing.Size(262, 23)
        Me.StatusProgressBar.TabIndex = 114
        '
        'frmQSelectionAuto
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1002, 492)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.pbQuestion)
        Me.Controls.Add(Me.DataGrid1)
        Me.Controls.Add(Me.pnlFirst)
        Me.Controls.Add(Me.pnlSecond)
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(23, Byte), Integer))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmQSelectionAuto"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Question Paper Preparation"
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenu2.ResumeLayout(False)
        Me.pnlFirst.ResumeLayout(False)
        Me.pnlFirst.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSecond.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
