Partial Public Class frmQuestionEditor
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmQuestionEditor))
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.OFD = New System.Windows.Forms.OpenFileDialog
        Me.SFD = New System.Windows.Forms.SaveFileDialog
        Me.OFD_Image = New System.Windows.Forms.OpenFileDialog
        Me.FD = New System.Windows.Forms.FontDialog
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.QNoTextBox = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.SB1 = New System.Windows.Forms.StatusBar
        Me.StatusBarPanel1 = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanel2 = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanel3 = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanel4 = New System.Windows.Forms.StatusBarPanel
        Me.EP1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Label7 = New System.Windows.Forms.Label
        Me.FindPanel = New System.Windows.Forms.Panel
        Me.ctm_ShortCuts = New System.Windows.Forms.ContextMenu
        Me.mnuEquationEditor = New System.Windows.Forms.MenuItem
        Me.mnuClipArt = New System.Windows.Forms.MenuItem
        Me.mnuImageFromFile = New System.Windows.Forms.MenuItem
        Me.mnuImageEditor = New System.Windows.Forms.MenuItem
        Me.tmrImage = New System.Windows.Forms.Timer(Me.components)
        Me.SimpleTabControl1 = New Boot.UI.SimpleTabControl
        Me.TB_General = New Boot.UI.SimpleTabPage
        Me.TB_Font = New Boot.UI.SimpleTabPage
        Me.SimpleTabPage4 = New Boot.UI.SimpleTabPage
        Me.SimpleTabPage5 = New Boot.UI.SimpleTabPage
        Me.SimpleTabPage1 = New Boot.UI.SimpleTabPage
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.mnu1 = New System.Windows.Forms.MenuItem
        Me.mnu11 = New System.Windows.Forms.MenuItem
        Me.lstBlankQNos = New System.Windows.Forms.ListBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.MultiplePanel = New System.Windows.Forms.Panel
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.NormalPanel = New System.Windows.Forms.Panel
        Me.Label15 = New System.Windows.Forms.Label
        Me.ManageQuestionTypeButton = New VistaButton(Me.components)
        Me.AnswerComboBox = New SkinComboBox
        Me.DRichTextBoxEx = New RichTextBoxEx
        Me.CRichTextBoxEx = New RichTextBoxEx
        Me.BRichTextBoxEx = New RichTextBoxEx
        Me.ARichTextBoxEx = New RichTextBoxEx
        Me.txtRichAnswer = New RichTextBoxEx
        Me.QuestionPriorityComboBox = New SkinComboBox
        Me.TopicComboBox = New SkinComboBox
        Me.btnChapterQuestions = New SkinButton(Me.components)
        Me.RTB_32 = New SkinButton(Me.components)
        Me.RTB_10 = New SkinButton(Me.components)
        Me.RTB_9 = New SkinButton(Me.components)
        Me.RTB_7 = New SkinButton(Me.components)
        Me.RTB_8 = New SkinButton(Me.components)
        Me.RTB_6 = New SkinButton(Me.components)
        Me.RTB_4 = New SkinButton(Me.components)
        Me.RTB_5 = New SkinButton(Me.components)
        Me.RTB_3 = New SkinButton(Me.components)
        Me.RTB_1 = New SkinButton(Me.components)
        Me.RTB_34 = New SkinButton(Me.components)
        Me.RTB_21 = New SkinButton(Me.components)
        Me.RTB_20 = New SkinButton(Me.components)
        Me.RTB_19 = New SkinButton(Me.components)
        Me.RTB_18 = New SkinButton(Me.components)
        Me.RTB_17 = New SkinButton(Me.components)
        Me.RTB_16 = New SkinButton(Me.components)
        Me.RTB_15 = New SkinButton(Me.components)
        Me.RTB_13 = New SkinButton(Me.components)
        Me.RTB_14 = New SkinButton(Me.components)
        Me.RTB_12 = New SkinButton(Me.components)
        Me.RTB_11 = New SkinButton(Me.components)
        Me.RTB_35 = New SkinButton(Me.components)
        Me.cmbFontSize = New SkinComboBox
        Me.cmbFontName = New SkinComboBox
        Me.RTB_27 = New SkinButton(Me.components)
        Me.RTB_26 = New SkinButton(Me.components)
        Me.RTB_24 = New SkinButton(Me.components)
        Me.RTB_25 = New SkinButton(Me.components)
        Me.RTB_23 = New SkinButton(Me.components)
        Me.RTB_22 = New SkinButton(Me.components)
        Me.RTB_33 = New SkinButton(Me.components)
        Me.RTB_30 = New SkinButton(Me.components)
        Me.RTB_31 = New SkinButton(Me.components)
        Me.RTB_29 = New SkinButton(Me.components)
        Me.richTextBoxEx1 = New RichTextBoxEx
        Me.FindButton = New SkinButton(Me.components)
        Me.FirstButton = New SkinButton(Me.components)
        Me.PreviousButton = New SkinButton(Me.components)
        Me.NextButton = New SkinButton(Me.components)
        Me.LastButton = New SkinButton(Me.components)
        Me.QuestionTypeComboBox = New SkinComboBox
        Me.ExitButton = New VistaButton(Me.components)
        Me.ClearButton = New VistaButton(Me.components)
        Me.DeleteButton = New VistaButton(Me.components)
        Me.SaveButton = New VistaButton(Me.components)
        Me.ChapterComboBox = New SkinComboBox
        Me.SubjectComboBox = New SkinComboBox
        Me.StandardComboBox = New SkinComboBox
        Me.MediumComboBox = New SkinComboBox
        Me.btnSearch = New SkinButton(Me.components)
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EP1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FindPanel.SuspendLayout()
        CType(Me.SimpleTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TB_General.SuspendLayout()
        Me.TB_Font.SuspendLayout()
        Me.SimpleTabPage4.SuspendLayout()
        Me.MultiplePanel.SuspendLayout()
        Me.NormalPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'PageSetupDialog1
        '
        Me.PageSetupDialog1.Document = Me.PrintDocument1
        Me.PageSetupDialog1.MinMargins = New System.Drawing.Printing.Margins(1, 1, 1, 1)
        '
        'PrintDialog1
        '
        Me.PrintDialog1.Document = Me.PrintDocument1
        '
        'OFD
        '
        Me.OFD.Filter = "RichText Files|*.rtf"
        '
        'SFD
        '
        Me.SFD.Filter = "RichText Files|*.rtf"
        '
        'OFD_Image
        '
        Me.OFD_Image.Filter = "Bitmap Files|*.bmp|Jpg Files|*.jpg|Gif Files|*.gif|PNG Files|*.png|Tif Files|*.tif" & _
            "|All Image Files|*.bmp; *.jpg; *.gif; *.tif; *.tiff; *.png"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Gray
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label1.Location = New System.Drawing.Point(17, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 21)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "&Category:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Gray
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label2.Location = New System.Drawing.Point(185, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 21)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "S&tandard:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Gray
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label3.Location = New System.Drawing.Point(337, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 21)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Su&bject:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Gray
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label4.Location = New System.Drawing.Point(17, 46)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 21)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "&Chapter:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'QNoTextBox
        '
        Me.QNoTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QNoTextBox.Enabled = False
        Me.QNoTextBox.Location = New System.Drawing.Point(81, 81)
        Me.QNoTextBox.Name = "QNoTextBox"
        Me.QNoTextBox.Size = New System.Drawing.Size(56, 20)
        Me.QNoTextBox.TabIndex = 11
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Gray
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label6.Location = New System.Drawing.Point(17, 81)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 20)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "&Q No:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SB1
        '
        Me.SB1.Dock = System.Windows.Forms.DockStyle.None
        Me.SB1.Location = New System.Drawing.Point(-1, 626)
        Me.SB1.Name = "SB1"
        Me.SB1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel1, Me.StatusBarPanel2, Me.StatusBarPanel3, Me.StatusBarPanel4})
        Me.SB1.ShowPanels = True
        Me.SB1.Size = New System.Drawing.Size(734, 24)
        Me.SB1.TabIndex = 17
        '
        'StatusBarPanel1
        '
        Me.StatusBarPanel1.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.StatusBarPanel1.Name = "StatusBarPanel1"
        Me.StatusBarPanel1.Width = 417
        '
        'StatusBarPanel2
        '
        Me.StatusBarPanel2.Name = "StatusBarPanel2"
        '
        'StatusBarPanel3
        '
        Me.StatusBarPanel3.Name = "StatusBarPanel3"
        '
        'StatusBarPanel4
        '
        Me.StatusBarPanel4.Name = "StatusBarPanel4"
        '
        'EP1
        '
        Me.EP1.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.AlwaysBlink
        Me.EP1.ContainerControl = Me
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Gray
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label7.Location = New System.Drawing.Point(337, 79)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(96, 21)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Q&uestion Type:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FindPanel
        '
        Me.FindPanel.BackColor = System.Drawing.Color.Transparent
        Me.FindPanel.Controls.Add(Me.FindButton)
        Me.FindPanel.Controls.Add(Me.FirstButton)
        Me.FindPanel.Controls.Add(Me.PreviousButton)
        Me.FindPanel.Controls.Add(Me.NextButton)
        Me.FindPanel.Controls.Add(Me.LastButton)
        Me.FindPanel.Enabled = False
        Me.FindPanel.Location = New System.Drawing.Point(17, 574)
        Me.FindPanel.Name = "FindPanel"
        Me.FindPanel.Size = New System.Drawing.Size(160, 40)
        Me.FindPanel.TabIndex = 20
        '
        'ctm_ShortCuts
        '
        Me.ctm_ShortCuts.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuEquationEditor, Me.mnuClipArt, Me.mnuImageFromFile, Me.mnuImageEditor})
        '
        'mnuEquationEditor
        '
        Me.mnuEquationEditor.Index = 0
        Me.mnuEquationEditor.Text = "Equation Editor"
        '
        'mnuClipArt
        '
        Me.mnuClipArt.Index = 1
        Me.mnuClipArt.Text = "Clip Art"
        '
        'mnuImageFromFile
        '
        Me.mnuImageFromFile.Index = 2
        Me.mnuImageFromFile.Text = "Image from File"
        '
        'mnuImageEditor
        '
        Me.mnuImageEditor.Index = 3
        Me.mnuImageEditor.Text = "Image Editor"
        Me.mnuImageEditor.Visible = False
        '
        'tmrImage
        '
        Me.tmrImage.Interval = 500
        '
        'SimpleTabControl1
        '
        Me.SimpleTabControl1.BackColor = System.Drawing.Color.Transparent
        Me.SimpleTabControl1.BorderColor = System.Drawing.Color.Gray
        Me.SimpleTabControl1.DrawLeftRightBack = False
        Me.SimpleTabControl1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.SimpleTabControl1.ForeColor = System.Drawing.Color.Indigo
        Me.SimpleTabControl1.Location = New System.Drawing.Point(288, 150)
        Me.SimpleTabControl1.Name = "SimpleTabControl1"
        Me.SimpleTabControl1.SelectedIndex = 0
        Me.SimpleTabControl1.SelectedTabColor = System.Drawing.Color.Transparent
        Me.SimpleTabControl1.SelectedTabFont = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.SimpleTabControl1.Size = New System.Drawing.Size(408, 64)
        Me.SimpleTabControl1.TabColor = System.Drawing.Color.SteelBlue
        Me.SimpleTabControl1.TabGradientColor = System.Drawing.Color.Bisque
        Me.SimpleTabControl1.TabHeight = 20
        Me.SimpleTabControl1.TabIndex = 37
        Me.SimpleTabControl1.Tabs.AddRange(New Boot.UI.SimpleTabPage() {Me.TB_General, Me.TB_Font, Me.SimpleTabPage4})
        Me.SimpleTabControl1.TabsBackColor = System.Drawing.Color.Aquamarine
        Me.SimpleTabControl1.TabsLayout = Boot.UI.TabsLayout.Bottom
        '
        'TB_General
        '
        Me.TB_General.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TB_General.BackColor = System.Drawing.Color.Transparent
        Me.TB_General.Controls.Add(Me.RTB_34)
        Me.TB_General.Controls.Add(Me.RTB_21)
        Me.TB_General.Controls.Add(Me.RTB_20)
        Me.TB_General.Controls.Add(Me.RTB_19)
        Me.TB_General.Controls.Add(Me.RTB_18)
        Me.TB_General.Controls.Add(Me.RTB_17)
        Me.TB_General.Controls.Add(Me.RTB_16)
        Me.TB_General.Controls.Add(Me.RTB_15)
        Me.TB_General.Controls.Add(Me.RTB_13)
        Me.TB_General.Controls.Add(Me.RTB_14)
        Me.TB_General.Controls.Add(Me.RTB_12)
        Me.TB_General.Controls.Add(Me.RTB_11)
        Me.TB_General.Location = New System.Drawing.Point(0, 0)
        Me.TB_General.Name = "TB_General"
        Me.TB_General.Size = New System.Drawing.Size(406, 37)
        Me.TB_General.TabIndex = 1
        Me.TB_General.Text = "Format"
        '
        'TB_Font
        '
        Me.TB_Font.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TB_Font.BackColor = System.Drawing.Color.Transparent
        Me.TB_Font.Controls.Add(Me.RTB_35)
        Me.TB_Font.Controls.Add(Me.cmbFontSize)
        Me.TB_Font.Controls.Add(Me.cmbFontName)
        Me.TB_Font.Controls.Add(Me.RTB_27)
        Me.TB_Font.Controls.Add(Me.RTB_26)
        Me.TB_Font.Controls.Add(Me.RTB_24)
        Me.TB_Font.Controls.Add(Me.RTB_25)
        Me.TB_Font.Controls.Add(Me.RTB_23)
        Me.TB_Font.Controls.Add(Me.RTB_22)
        Me.TB_Font.ForeColor = System.Drawing.Color.Black
        Me.TB_Font.Location = New System.Drawing.Point(0, 0)
        Me.TB_Font.Name = "TB_Font"
        Me.TB_Font.Size = New System.Drawing.Size(6792, 0)
        Me.TB_Font.TabIndex = 2
        Me.TB_Font.Text = "Font"
        '
        'SimpleTabPage4
        '
        Me.SimpleTabPage4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleTabPage4.BackColor = System.Drawing.Color.Transparent
        Me.SimpleTabPage4.Controls.Add(Me.RTB_33)
        Me.SimpleTabPage4.Controls.Add(Me.RTB_30)
        Me.SimpleTabPage4.Controls.Add(Me.RTB_31)
        Me.SimpleTabPage4.Controls.Add(Me.RTB_29)
        Me.SimpleTabPage4.Location = New System.Drawing.Point(0, 0)
        Me.SimpleTabPage4.Name = "SimpleTabPage4"
        Me.SimpleTabPage4.Size = New System.Drawing.Size(2260, 0)
        Me.SimpleTabPage4.TabIndex = 3
        Me.SimpleTabPage4.Text = "Insert"
        '
        'SimpleTabPage5
        '
        Me.SimpleTabPage5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleTabPage5.BackColor = System.Drawing.Color.LightSteelBlue
        Me.SimpleTabPage5.Location = New System.Drawing.Point(0, 0)
        Me.SimpleTabPage5.Name = "SimpleTabPage5"
        Me.SimpleTabPage5.Size = New System.Drawing.Size(478, 37)
        Me.SimpleTabPage5.TabIndex = 4
        Me.SimpleTabPage5.Text = "Format"
        '
        'SimpleTabPage1
        '
        Me.SimpleTabPage1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleTabPage1.BackColor = System.Drawing.Color.OrangeRed
        Me.SimpleTabPage1.Location = New System.Drawing.Point(0, 0)
        Me.SimpleTabPage1.Name = "SimpleTabPage1"
        Me.SimpleTabPage1.Size = New System.Drawing.Size(518, 29)
        Me.SimpleTabPage1.TabIndex = 0
        Me.SimpleTabPage1.Text = "File"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "documents_yellow_edit.ico")
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnu1, Me.mnu11})
        '
        'mnu1
        '
        Me.mnu1.Index = 0
        Me.mnu1.Text = "1.0"
        '
        'mnu11
        '
        Me.mnu11.Index = 1
        Me.mnu11.Text = "1.5"
        '
        'lstBlankQNos
        '
        Me.lstBlankQNos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstBlankQNos.Location = New System.Drawing.Point(143, 81)
        Me.lstBlankQNos.Name = "lstBlankQNos"
        Me.lstBlankQNos.Size = New System.Drawing.Size(88, 54)
        Me.lstBlankQNos.TabIndex = 12
        Me.lstBlankQNos.Visible = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Gray
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label5.Location = New System.Drawing.Point(1, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 136)
        Me.Label5.TabIndex = 63
        Me.Label5.Text = "&Answer:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Gray
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label8.Location = New System.Drawing.Point(337, 46)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(96, 21)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "&Topic:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Gray
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label9.Location = New System.Drawing.Point(337, 114)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(96, 21)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "Q. &Priority:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MultiplePanel
        '
        Me.MultiplePanel.BackColor = System.Drawing.Color.Transparent
        Me.MultiplePanel.Controls.Add(Me.Label14)
        Me.MultiplePanel.Controls.Add(Me.AnswerComboBox)
        Me.MultiplePanel.Controls.Add(Me.Label12)
        Me.MultiplePanel.Controls.Add(Me.DRichTextBoxEx)
        Me.MultiplePanel.Controls.Add(Me.Label13)
        Me.MultiplePanel.Controls.Add(Me.CRichTextBoxEx)
        Me.MultiplePanel.Controls.Add(Me.Label11)
        Me.MultiplePanel.Controls.Add(Me.BRichTextBoxEx)
        Me.MultiplePanel.Controls.Add(Me.Label10)
        Me.MultiplePanel.Controls.Add(Me.ARichTextBoxEx)
        Me.MultiplePanel.Location = New System.Drawing.Point(17, 435)
        Me.MultiplePanel.Name = "MultiplePanel"
        Me.MultiplePanel.Size = New System.Drawing.Size(694, 140)
        Me.MultiplePanel.TabIndex = 19
        Me.MultiplePanel.Visible = False
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Gray
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label14.Location = New System.Drawing.Point(1, 117)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(64, 21)
        Me.Label14.TabIndex = 8
        Me.Label14.Text = "&Answer:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Gray
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label12.Location = New System.Drawing.Point(351, 61)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(26, 55)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = "&D:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Gray
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label13.Location = New System.Drawing.Point(0, 61)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(26, 55)
        Me.Label13.TabIndex = 4
        Me.Label13.Text = "&C:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Gray
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label11.Location = New System.Drawing.Point(351, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(26, 55)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "&B:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Gray
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label10.Location = New System.Drawing.Point(0, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(26, 55)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "&A:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NormalPanel
        '
        Me.NormalPanel.BackColor = System.Drawing.Color.Transparent
        Me.NormalPanel.Controls.Add(Me.Label5)
        Me.NormalPanel.Controls.Add(Me.txtRichAnswer)
        Me.NormalPanel.Location = New System.Drawing.Point(17, 435)
        Me.NormalPanel.Name = "NormalPanel"
        Me.NormalPanel.Size = New System.Drawing.Size(694, 140)
        Me.NormalPanel.TabIndex = 69
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Gray
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label15.Location = New System.Drawing.Point(18, 223)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(64, 21)
        Me.Label15.TabIndex = 17
        Me.Label15.Text = "Qu&estion:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ManageQuestionTypeButton
        '
        Me.ManageQuestionTypeButton.BackColor = System.Drawing.Color.Transparent
        Me.ManageQuestionTypeButton.FlatAppearance.BorderSize = 0
        Me.ManageQuestionTypeButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ManageQuestionTypeButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ManageQuestionTypeButton.Location = New System.Drawing.Point(239, 582)
        Me.ManageQuestionTypeButton.Name = "ManageQuestionTypeButton"
        Me.ManageQuestionTypeButton.Size = New System.Drawing.Size(137, 23)
        Me.ManageQuestionTypeButton.TabIndex = 70
        Me.ManageQuestionTypeButton.Text = "Manage Question Type"
        Me.ManageQuestionTypeButton.UseVisualStyleBackColor = False
        '
        'AnswerComboBox
        '
        Me.AnswerComboBox.BackColorGradient1 = System.Drawing.Color.Blue
        Me.AnswerComboBox.BackColorGradient2 = System.Drawing.Color.LightBlue
        Me.AnswerComboBox.BackColors = System.Drawing.SystemColors.Window
        Me.AnswerComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AnswerComboBox.FocusBackColor = System.Drawing.Color.LightGray
        Me.AnswerComboBox.FocusBackColorGradient1 = System.Drawing.Color.Red
        Me.AnswerComboBox.FocusBackColorGradient2 = System.Drawing.Color.LightCoral
        Me.AnswerComboBox.FocusGradient = False
        Me.AnswerComboBox.Gradient = False
        Me.AnswerComboBox.Items.AddRange(New Object() {"A", "B", "C", "D"})
        Me.AnswerComboBox.Location = New System.Drawing.Point(65, 117)
        Me.AnswerComboBox.Name = "AnswerComboBox"
        Me.AnswerComboBox.Size = New System.Drawing.Size(61, 21)
        Me.AnswerComboBox.TabIndex = 9
        '
        'DRichTextBoxEx
        '
        Me.DRichTextBoxEx.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DRichTextBoxEx.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DRichTextBoxEx.Location = New System.Drawing.Point(377, 61)
        Me.DRichTextBoxEx.Name = "DRichTextBoxEx"
        Me.DRichTextBoxEx.Size = New System.Drawing.Size(315, 55)
        Me.DRichTextBoxEx.TabIndex = 7
        Me.DRichTextBoxEx.Text = ""
        '
        'CRichTextBoxEx
        '
        Me.CRichTextBoxEx.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CRichTextBoxEx.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRichTextBoxEx.Location = New System.Drawing.Point(26, 61)
        Me.CRichTextBoxEx.Name = "CRichTextBoxEx"
        Me.CRichTextBoxEx.Size = New System.Drawing.Size(313, 55)
        Me.CRichTextBoxEx.TabIndex = 5
        Me.CRichTextBoxEx.Text = ""
        '
        'BRichTextBoxEx
        '
        Me.BRichTextBoxEx.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.BRichTextBoxEx.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BRichTextBoxEx.Location = New System.Drawing.Point(377, 0)
        Me.BRichTextBoxEx.Name = "BRichTextBoxEx"
        Me.BRichTextBoxEx.Size = New System.Drawing.Size(315, 55)
        Me.BRichTextBoxEx.TabIndex = 3
        Me.BRichTextBoxEx.Text = ""
        '
        'ARichTextBoxEx
        '
        Me.ARichTextBoxEx.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ARichTextBoxEx.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ARichTextBoxEx.Location = New System.Drawing.Point(26, 0)
        Me.ARichTextBoxEx.Name = "ARichTextBoxEx"
        Me.ARichTextBoxEx.Size = New System.Drawing.Size(313, 55)
        Me.ARichTextBoxEx.TabIndex = 1
        Me.ARichTextBoxEx.Text = ""
        '
        'txtRichAnswer
        '
        Me.txtRichAnswer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRichAnswer.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRichAnswer.Location = New System.Drawing.Point(65, 0)
        Me.txtRichAnswer.Name = "txtRichAnswer"
        Me.txtRichAnswer.Size = New System.Drawing.Size(630, 136)
        Me.txtRichAnswer.TabIndex = 0
        Me.txtRichAnswer.Text = ""
        '
        'QuestionPriorityComboBox
        '
        Me.QuestionPriorityComboBox.BackColorGradient1 = System.Drawing.Color.Blue
        Me.QuestionPriorityComboBox.BackColorGradient2 = System.Drawing.Color.LightBlue
        Me.QuestionPriorityComboBox.BackColors = System.Drawing.SystemColors.Window
        Me.QuestionPriorityComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.QuestionPriorityComboBox.FocusBackColor = System.Drawing.Color.LightGray
        Me.QuestionPriorityComboBox.FocusBackColorGradient1 = System.Drawing.Color.Red
        Me.QuestionPriorityComboBox.FocusBackColorGradient2 = System.Drawing.Color.LightCoral
        Me.QuestionPriorityComboBox.FocusGradient = False
        Me.QuestionPriorityComboBox.Gradient = False
        Me.QuestionPriorityComboBox.Location = New System.Drawing.Point(432, 114)
        Me.QuestionPriorityComboBox.Name = "QuestionPriorityComboBox"
        Me.QuestionPriorityComboBox.Size = New System.Drawing.Size(263, 21)
        Me.QuestionPriorityComboBox.TabIndex = 16
        '
        'TopicComboBox
        '
        Me.TopicComboBox.BackColorGradient1 = System.Drawing.Color.Blue
        Me.TopicComboBox.BackColorGradient2 = System.Drawing.Color.LightBlue
        Me.TopicComboBox.BackColors = System.Drawing.SystemColors.Window
        Me.TopicComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TopicComboBox.FocusBackColor = System.Drawing.Color.LightGray
        Me.TopicComboBox.FocusBackColorGradient1 = System.Drawing.Color.Red
        Me.TopicComboBox.FocusBackColorGradient2 = System.Drawing.Color.LightCoral
        Me.TopicComboBox.FocusGradient = False
        Me.TopicComboBox.Gradient = False
        Me.TopicComboBox.Location = New System.Drawing.Point(432, 46)
        Me.TopicComboBox.Name = "TopicComboBox"
        Me.TopicComboBox.Size = New System.Drawing.Size(263, 21)
        Me.TopicComboBox.TabIndex = 9
        '
        'btnChapterQuestions
        '
        Me.btnChapterQuestions.BackColor = System.Drawing.Color.Transparent
        Me.btnChapterQuestions.FlatAppearance.BorderSize = 0
        Me.btnChapterQuestions.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnChapterQuestions.ImageIndex = 0
        Me.btnChapterQuestions.ImageList = Me.ImageList1
        Me.btnChapterQuestions.Location = New System.Drawing.Point(207, 582)
        Me.btnChapterQuestions.Name = "btnChapterQuestions"
        Me.btnChapterQuestions.Size = New System.Drawing.Size(26, 23)
        Me.btnChapterQuestions.TabIndex = 26
        Me.ToolTip1.SetToolTip(Me.btnChapterQuestions, "Lesson wise Questions")
        Me.btnChapterQuestions.UseVisualStyleBackColor = False
        '
        'RTB_32
        '
        Me.RTB_32.BackColor = System.Drawing.Color.Transparent
        Me.RTB_32.FlatAppearance.BorderSize = 0
        Me.RTB_32.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RTB_32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTB_32.Image = CType(resources.GetObject("RTB_32.Image"), System.Drawing.Image)
        Me.RTB_32.Location = New System.Drawing.Point(256, 182)
        Me.RTB_32.Name = "RTB_32"
        Me.RTB_32.Size = New System.Drawing.Size(25, 23)
        Me.RTB_32.TabIndex = 36
        Me.ToolTip1.SetToolTip(Me.RTB_32, "Equation Editor")
        Me.RTB_32.UseVisualStyleBackColor = False
        '
        'RTB_10
        '
        Me.RTB_10.BackColor = System.Drawing.Color.Transparent
        Me.RTB_10.FlatAppearance.BorderSize = 0
        Me.RTB_10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RTB_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTB_10.Image = CType(resources.GetObject("RTB_10.Image"), System.Drawing.Image)
        Me.RTB_10.Location = New System.Drawing.Point(224, 182)
        Me.RTB_10.Name = "RTB_10"
        Me.RTB_10.Size = New System.Drawing.Size(25, 23)
        Me.RTB_10.TabIndex = 35
        Me.ToolTip1.SetToolTip(Me.RTB_10, "Redo")
        Me.RTB_10.UseVisualStyleBackColor = False
        '
        'RTB_9
        '
        Me.RTB_9.BackColor = System.Drawing.Color.Transparent
        Me.RTB_9.FlatAppearance.BorderSize = 0
        Me.RTB_9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RTB_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTB_9.Image = CType(resources.GetObject("RTB_9.Image"), System.Drawing.Image)
        Me.RTB_9.Location = New System.Drawing.Point(199, 182)
        Me.RTB_9.Name = "RTB_9"
        Me.RTB_9.Size = New System.Drawing.Size(24, 23)
        Me.RTB_9.TabIndex = 34
        Me.ToolTip1.SetToolTip(Me.RTB_9, "Undo")
        Me.RTB_9.UseVisualStyleBackColor = False
        '
        'RTB_7
        '
        Me.RTB_7.BackColor = System.Drawing.Color.Transparent
        Me.RTB_7.FlatAppearance.BorderSize = 0
        Me.RTB_7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RTB_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTB_7.ForeColor = System.Drawing.Color.Black
        Me.RTB_7.Image = CType(resources.GetObject("RTB_7.Image"), System.Drawing.Image)
        Me.RTB_7.Location = New System.Drawing.Point(144, 182)
        Me.RTB_7.Name = "RTB_7"
        Me.RTB_7.Size = New System.Drawing.Size(25, 23)
        Me.RTB_7.TabIndex = 32
        Me.ToolTip1.SetToolTip(Me.RTB_7, "Copy")
        Me.RTB_7.UseVisualStyleBackColor = False
        '
        'RTB_8
        '
        Me.RTB_8.BackColor = System.Drawing.Color.Transparent
        Me.RTB_8.FlatAppearance.BorderSize = 0
        Me.RTB_8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RTB_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTB_8.ForeColor = System.Drawing.Color.Black
        Me.RTB_8.Image = CType(resources.GetObject("RTB_8.Image"), System.Drawing.Image)
        Me.RTB_8.Location = New System.Drawing.Point(169, 182)
        Me.RTB_8.Name = "RTB_8"
        Me.RTB_8.Size = New System.Drawing.Size(25, 23)
        Me.RTB_8.TabIndex = 33
        Me.ToolTip1.SetToolTip(Me.RTB_8, "Paste")
        Me.RTB_8.UseVisualStyleBackColor = False
        '
        'RTB_6
        '
        Me.RTB_6.BackColor = System.Drawing.Color.Transparent
        Me.RTB_6.FlatAppearance.BorderSize = 0
        Me.RTB_6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RTB_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTB_6.Image = CType(resources.GetObject("RTB_6.Image"), System.Drawing.Image)
        Me.RTB_6.Location = New System.Drawing.Point(119, 182)
        Me.RTB_6.Name = "RTB_6"
        Me.RTB_6.Size = New System.Drawing.Size(24, 23)
        Me.RTB_6.TabIndex = 31
        Me.ToolTip1.SetToolTip(Me.RTB_6, "Cut")
        Me.RTB_6.UseVisualStyleBackColor = False
        '
        'RTB_4
        '
        Me.RTB_4.BackColor = System.Drawing.Color.Transparent
        Me.RTB_4.FlatAppearance.BorderSize = 0
        Me.RTB_4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RTB_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTB_4.Image = CType(resources.GetObject("RTB_4.Image"), System.Drawing.Image)
        Me.RTB_4.Location = New System.Drawing.Point(64, 182)
        Me.RTB_4.Name = "RTB_4"
        Me.RTB_4.Size = New System.Drawing.Size(25, 23)
        Me.RTB_4.TabIndex = 29
        Me.ToolTip1.SetToolTip(Me.RTB_4, "Print Preview")
        Me.RTB_4.UseVisualStyleBackColor = False
        '
        'RTB_5
        '
        Me.RTB_5.BackColor = System.Drawing.Color.Transparent
        Me.RTB_5.FlatAppearance.BorderSize = 0
        Me.RTB_5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RTB_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTB_5.Image = CType(resources.GetObject("RTB_5.Image"), System.Drawing.Image)
        Me.RTB_5.Location = New System.Drawing.Point(89, 182)
        Me.RTB_5.Name = "RTB_5"
        Me.RTB_5.Size = New System.Drawing.Size(25, 23)
        Me.RTB_5.TabIndex = 30
        Me.ToolTip1.SetToolTip(Me.RTB_5, "Print")
        Me.RTB_5.UseVisualStyleBackColor = False
        '
        'RTB_3
        '
        Me.RTB_3.BackColor = System.Drawing.Color.Transparent
        Me.RTB_3.FlatAppearance.BorderSize = 0
        Me.RTB_3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RTB_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTB_3.Image = CType(resources.GetObject("RTB_3.Image"), System.Drawing.Image)
        Me.RTB_3.Location = New System.Drawing.Point(39, 182)
        Me.RTB_3.Name = "RTB_3"
        Me.RTB_3.Size = New System.Drawing.Size(25, 23)
        Me.RTB_3.TabIndex = 28
        Me.ToolTip1.SetToolTip(Me.RTB_3, "Page Setup")
        Me.RTB_3.UseVisualStyleBackColor = False
        '
        'RTB_1
        '
        Me.RTB_1.BackColor = System.Drawing.Color.Transparent
        Me.RTB_1.FlatAppearance.BorderSize = 0
        Me.RTB_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RTB_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTB_1.ForeColor = System.Drawing.Color.Black
        Me.RTB_1.Image = CType(resources.GetObject("RTB_1.Image"), System.Drawing.Image)
        Me.RTB_1.Location = New System.Drawing.Point(15, 182)
        Me.RTB_1.Name = "RTB_1"
        Me.RTB_1.Size = New System.Drawing.Size(24, 23)
        Me.RTB_1.TabIndex = 27
        Me.ToolTip1.SetToolTip(Me.RTB_1, "New")
        Me.RTB_1.UseVisualStyleBackColor = False
        '
        'RTB_34
        '
        Me.RTB_34.FlatAppearance.BorderSize = 0
        Me.RTB_34.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RTB_34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTB_34.Image = CType(resources.GetObject("RTB_34.Image"), System.Drawing.Image)
        Me.RTB_34.Location = New System.Drawing.Point(256, 6)
        Me.RTB_34.Name = "RTB_34"
        Me.RTB_34.Size = New System.Drawing.Size(24, 23)
        Me.RTB_34.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.RTB_34, "Normal")
        '
        'RTB_21
        '
        Me.RTB_21.FlatAppearance.BorderSize = 0
        Me.RTB_21.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RTB_21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTB_21.Image = CType(resources.GetObject("RTB_21.Image"), System.Drawing.Image)
        Me.RTB_21.Location = New System.Drawing.Point(304, 6)
        Me.RTB_21.Name = "RTB_21"
        Me.RTB_21.Size = New System.Drawing.Size(25, 23)
        Me.RTB_21.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.RTB_21, "SuperScript")
        '
        'RTB_20
        '
        Me.RTB_20.FlatAppearance.BorderSize = 0
        Me.RTB_20.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RTB_20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTB_20.Image = CType(resources.GetObject("RTB_20.Image"), System.Drawing.Image)
        Me.RTB_20.Location = New System.Drawing.Point(280, 6)
        Me.RTB_20.Name = "RTB_20"
        Me.RTB_20.Size = New System.Drawing.Size(24, 23)
        Me.RTB_20.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.RTB_20, "SubScript")
        '
        'RTB_19
        '
        Me.RTB_19.FlatAppearance.BorderSize = 0
        Me.RTB_19.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RTB_19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTB_19.Image = CType(resources.GetObject("RTB_19.Image"), System.Drawing.Image)
        Me.RTB_19.Location = New System.Drawing.Point(224, 6)
        Me.RTB_19.Name = "RTB_19"
        Me.RTB_19.Size = New System.Drawing.Size(25, 23)
        Me.RTB_19.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.RTB_19, "Numbering")
        Me.RTB_19.Visible = False
        '
        'RTB_18
        '
        Me.RTB_18.FlatAppearance.BorderSize = 0
        Me.RTB_18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RTB_18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTB_18.Image = CType(resources.GetObject("RTB_18.Image"), System.Drawing.Image)
        Me.RTB_18.Location = New System.Drawing.Point(200, 6)
        Me.RTB_18.Name = "RTB_18"
        Me.RTB_18.Size = New System.Drawing.Size(24, 23)
        Me.RTB_18.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.RTB_18, "Bullets")
        '
        'RTB_17
        '
        Me.RTB_17.FlatAppearance.BorderSize = 0
        Me.RTB_17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RTB_17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTB_17.Image = CType(resources.GetObject("RTB_17.Image"), System.Drawing.Image)
        Me.RTB_17.Location = New System.Drawing.Point(168, 6)
        Me.RTB_17.Name = "RTB_17"
        Me.RTB_17.Size = New System.Drawing.Size(25, 23)
        Me.RTB_17.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.RTB_17, "Line Spacing")
        Me.RTB_17.Visible = False
        '
        'RTB_16
        '
        Me.RTB_16.FlatAppearance.BorderSize = 0
        Me.RTB_16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RTB_16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTB_16.Image = CType(resources.GetObject("RTB_16.Image"), System.Drawing.Image)
        Me.RTB_16.Location = New System.Drawing.Point(135, 6)
        Me.RTB_16.Name = "RTB_16"
        Me.RTB_16.Size = New System.Drawing.Size(25, 23)
        Me.RTB_16.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.RTB_16, "Decrease Indent")
        '
        'RTB_15
        '
        Me.RTB_15.FlatAppearance.BorderSize = 0
        Me.RTB_15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RTB_15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTB_15.Image = CType(resources.GetObject("RTB_15.Image"), System.Drawing.Image)
        Me.RTB_15.Location = New System.Drawing.Point(112, 6)
        Me.RTB_15.Name = "RTB_15"
        Me.RTB_15.Size = New System.Drawing.Size(24, 23)
        Me.RTB_15.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.RTB_15, "Increase Indent")
        '
        'RTB_13
        '
        Me.RTB_13.FlatAppearance.BorderSize = 0
        Me.RTB_13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RTB_13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTB_13.Image = CType(resources.GetObject("RTB_13.Image"), System.Drawing.Image)
        Me.RTB_13.Location = New System.Drawing.Point(52, 6)
        Me.RTB_13.Name = "RTB_13"
        Me.RTB_13.Size = New System.Drawing.Size(25, 23)
        Me.RTB_13.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.RTB_13, "Align Right")
        '
        'RTB_14
        '
        Me.RTB_14.FlatAppearance.BorderSize = 0
        Me.RTB_14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RTB_14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTB_14.Image = CType(resources.GetObject("RTB_14.Image"), System.Drawing.Image)
        Me.RTB_14.Location = New System.Drawing.Point(76, 6)
        Me.RTB_14.Name = "RTB_14"
        Me.RTB_14.Size = New System.Drawing.Size(25, 23)
        Me.RTB_14.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.RTB_14, "Justify")
        Me.RTB_14.Visible = False
        '
        'RTB_12
        '
        Me.RTB_12.FlatAppearance.BorderSize = 0
        Me.RTB_12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RTB_12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTB_12.Image = CType(resources.GetObject("RTB_12.Image"), System.Drawing.Image)
        Me.RTB_12.Location = New System.Drawing.Point(28, 6)
        Me.RTB_12.Name = "RTB_12"
        Me.RTB_12.Size = New System.Drawing.Size(25, 23)
        Me.RTB_12.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.RTB_12, "Align Center")
        '
        'RTB_11
        '
        Me.RTB_11.FlatAppearance.BorderSize = 0
        Me.RTB_11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RTB_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTB_11.Image = CType(resources.GetObject("RTB_11.Image"), System.Drawing.Image)
        Me.RTB_11.Location = New System.Drawing.Point(5, 6)
        Me.RTB_11.Name = "RTB_11"
        Me.RTB_11.Size = New System.Drawing.Size(24, 23)
        Me.RTB_11.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.RTB_11, "Align Left")
        '
        'RTB_35
        '
        Me.RTB_35.FlatAppearance.BorderSize = 0
        Me.RTB_35.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RTB_35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTB_35.Image = CType(resources.GetObject("RTB_35.Image"), System.Drawing.Image)
        Me.RTB_35.Location = New System.Drawing.Point(168, 8)
        Me.RTB_35.Name = "RTB_35"
        Me.RTB_35.Size = New System.Drawing.Size(25, 23)
        Me.RTB_35.TabIndex = 82
        Me.ToolTip1.SetToolTip(Me.RTB_35, "ProperCase")
        '
        'cmbFontSize
        '
        Me.cmbFontSize.BackColorGradient1 = System.Drawing.Color.Blue
        Me.cmbFontSize.BackColorGradient2 = System.Drawing.Color.LightBlue
        Me.cmbFontSize.BackColors = System.Drawing.SystemColors.Window
        Me.cmbFontSize.FocusBackColor = System.Drawing.Color.LightGray
        Me.cmbFontSize.FocusBackColorGradient1 = System.Drawing.Color.Red
        Me.cmbFontSize.FocusBackColorGradient2 = System.Drawing.Color.LightCoral
        Me.cmbFontSize.FocusGradient = False
        Me.cmbFontSize.Gradient = False
        Me.cmbFontSize.Items.AddRange(New Object() {"8", "9", "10", "11", "12", "14", "16", "18", "20", "22", "24", "26", "28", "36", "48", "72"})
        Me.cmbFontSize.Location = New System.Drawing.Point(352, 8)
        Me.cmbFontSize.Name = "cmbFontSize"
        Me.cmbFontSize.Size = New System.Drawing.Size(48, 21)
        Me.cmbFontSize.TabIndex = 81
        Me.ToolTip1.SetToolTip(Me.cmbFontSize, "Font Size")
        '
        'cmbFontName
        '
        Me.cmbFontName.BackColorGradient1 = System.Drawing.Color.Blue
        Me.cmbFontName.BackColorGradient2 = System.Drawing.Color.LightBlue
        Me.cmbFontName.BackColors = System.Drawing.SystemColors.Window
        Me.cmbFontName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFontName.FocusBackColor = System.Drawing.Color.LightGray
        Me.cmbFontName.FocusBackColorGradient1 = System.Drawing.Color.Red
        Me.cmbFontName.FocusBackColorGradient2 = System.Drawing.Color.LightCoral
        Me.cmbFontName.FocusGradient = False
        Me.cmbFontName.Gradient = False
        Me.cmbFontName.Location = New System.Drawing.Point(200, 8)
        Me.cmbFontName.Name = "cmbFontName"
        Me.cmbFontName.Size = New System.Drawing.Size(144, 21)
        Me.cmbFontName.TabIndex = 80
        Me.ToolTip1.SetToolTip(Me.cmbFontName, "Font Names")
        '
        'RTB_27
        '
        Me.RTB_27.FlatAppearance.BorderSize = 0
        Me.RTB_27.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RTB_27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTB_27.Image = CType(resources.GetObject("RTB_27.Image"), System.Drawing.Image)
        Me.RTB_27.Location = New System.Drawing.Point(143, 8)
        Me.RTB_27.Name = "RTB_27"
        Me.RTB_27.Size = New System.Drawing.Size(25, 23)
        Me.RTB_27.TabIndex = 79
        Me.ToolTip1.SetToolTip(Me.RTB_27, "LowerCase")
        '
        'RTB_26
        '
        Me.RTB_26.FlatAppearance.BorderSize = 0
        Me.RTB_26.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RTB_26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTB_26.Image = CType(resources.GetObject("RTB_26.Image"), System.Drawing.Image)
        Me.RTB_26.Location = New System.Drawing.Point(120, 8)
        Me.RTB_26.Name = "RTB_26"
        Me.RTB_26.Size = New System.Drawing.Size(24, 23)
        Me.RTB_26.TabIndex = 78
        Me.ToolTip1.SetToolTip(Me.RTB_26, "UpperCase")
        '
        'RTB_24
        '
        Me.RTB_24.FlatAppearance.BorderSize = 0
        Me.RTB_24.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RTB_24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTB_24.Image = CType(resources.GetObject("RTB_24.Image"), System.Drawing.Image)
        Me.RTB_24.Location = New System.Drawing.Point(63, 8)
        Me.RTB_24.Name = "RTB_24"
        Me.RTB_24.Size = New System.Drawing.Size(24, 23)
        Me.RTB_24.TabIndex = 76
        Me.ToolTip1.SetToolTip(Me.RTB_24, "Italic")
        '
        'RTB_25
        '
        Me.RTB_25.FlatAppearance.BorderSize = 0
        Me.RTB_25.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RTB_25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTB_25.Image = CType(resources.GetObject("RTB_25.Image"), System.Drawing.Image)
        Me.RTB_25.Location = New System.Drawing.Point(86, 8)
        Me.RTB_25.Name = "RTB_25"
        Me.RTB_25.Size = New System.Drawing.Size(25, 23)
        Me.RTB_25.TabIndex = 77
        Me.ToolTip1.SetToolTip(Me.RTB_25, "Underline")
        '
        'RTB_23
        '
        Me.RTB_23.FlatAppearance.BorderSize = 0
        Me.RTB_23.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RTB_23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTB_23.Image = CType(resources.GetObject("RTB_23.Image"), System.Drawing.Image)
        Me.RTB_23.Location = New System.Drawing.Point(40, 8)
        Me.RTB_23.Name = "RTB_23"
        Me.RTB_23.Size = New System.Drawing.Size(25, 23)
        Me.RTB_23.TabIndex = 75
        Me.ToolTip1.SetToolTip(Me.RTB_23, "Bold")
        '
        'RTB_22
        '
        Me.RTB_22.FlatAppearance.BorderSize = 0
        Me.RTB_22.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RTB_22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTB_22.Image = CType(resources.GetObject("RTB_22.Image"), System.Drawing.Image)
        Me.RTB_22.Location = New System.Drawing.Point(8, 8)
        Me.RTB_22.Name = "RTB_22"
        Me.RTB_22.Size = New System.Drawing.Size(24, 23)
        Me.RTB_22.TabIndex = 74
        Me.ToolTip1.SetToolTip(Me.RTB_22, "Font Dialog")
        '
        'RTB_33
        '
        Me.RTB_33.FlatAppearance.BorderSize = 0
        Me.RTB_33.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RTB_33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTB_33.Image = CType(resources.GetObject("RTB_33.Image"), System.Drawing.Image)
        Me.RTB_33.Location = New System.Drawing.Point(62, 8)
        Me.RTB_33.Name = "RTB_33"
        Me.RTB_33.Size = New System.Drawing.Size(25, 23)
        Me.RTB_33.TabIndex = 71
        Me.ToolTip1.SetToolTip(Me.RTB_33, "Insert Symbols")
        '
        'RTB_30
        '
        Me.RTB_30.FlatAppearance.BorderSize = 0
        Me.RTB_30.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RTB_30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTB_30.Image = CType(resources.GetObject("RTB_30.Image"), System.Drawing.Image)
        Me.RTB_30.Location = New System.Drawing.Point(31, 8)
        Me.RTB_30.Name = "RTB_30"
        Me.RTB_30.Size = New System.Drawing.Size(25, 23)
        Me.RTB_30.TabIndex = 69
        Me.ToolTip1.SetToolTip(Me.RTB_30, "Image From File")
        '
        'RTB_31
        '
        Me.RTB_31.FlatAppearance.BorderSize = 0
        Me.RTB_31.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RTB_31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTB_31.Image = CType(resources.GetObject("RTB_31.Image"), System.Drawing.Image)
        Me.RTB_31.Location = New System.Drawing.Point(143, 8)
        Me.RTB_31.Name = "RTB_31"
        Me.RTB_31.Size = New System.Drawing.Size(25, 23)
        Me.RTB_31.TabIndex = 70
        Me.ToolTip1.SetToolTip(Me.RTB_31, "Paint Editor")
        Me.RTB_31.Visible = False
        '
        'RTB_29
        '
        Me.RTB_29.FlatAppearance.BorderSize = 0
        Me.RTB_29.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RTB_29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTB_29.Image = CType(resources.GetObject("RTB_29.Image"), System.Drawing.Image)
        Me.RTB_29.Location = New System.Drawing.Point(8, 8)
        Me.RTB_29.Name = "RTB_29"
        Me.RTB_29.Size = New System.Drawing.Size(24, 23)
        Me.RTB_29.TabIndex = 68
        Me.ToolTip1.SetToolTip(Me.RTB_29, "Clip Art")
        '
        'richTextBoxEx1
        '
        Me.richTextBoxEx1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.richTextBoxEx1.ContextMenu = Me.ctm_ShortCuts
        Me.richTextBoxEx1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.richTextBoxEx1.Location = New System.Drawing.Point(17, 243)
        Me.richTextBoxEx1.Name = "richTextBoxEx1"
        Me.richTextBoxEx1.Size = New System.Drawing.Size(694, 186)
        Me.richTextBoxEx1.TabIndex = 18
        Me.richTextBoxEx1.Text = ""
        '
        'FindButton
        '
        Me.FindButton.FlatAppearance.BorderSize = 0
        Me.FindButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.FindButton.Image = CType(resources.GetObject("FindButton.Image"), System.Drawing.Image)
        Me.FindButton.Location = New System.Drawing.Point(128, 8)
        Me.FindButton.Name = "FindButton"
        Me.FindButton.Size = New System.Drawing.Size(26, 23)
        Me.FindButton.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.FindButton, "Find Question By Number")
        '
        'FirstButton
        '
        Me.FirstButton.FlatAppearance.BorderSize = 0
        Me.FirstButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.FirstButton.Image = CType(resources.GetObject("FirstButton.Image"), System.Drawing.Image)
        Me.FirstButton.Location = New System.Drawing.Point(0, 8)
        Me.FirstButton.Name = "FirstButton"
        Me.FirstButton.Size = New System.Drawing.Size(26, 23)
        Me.FirstButton.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.FirstButton, "First")
        '
        'PreviousButton
        '
        Me.PreviousButton.FlatAppearance.BorderSize = 0
        Me.PreviousButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PreviousButton.Image = CType(resources.GetObject("PreviousButton.Image"), System.Drawing.Image)
        Me.PreviousButton.Location = New System.Drawing.Point(32, 8)
        Me.PreviousButton.Name = "PreviousButton"
        Me.PreviousButton.Size = New System.Drawing.Size(26, 23)
        Me.PreviousButton.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.PreviousButton, "Previous")
        '
        'NextButton
        '
        Me.NextButton.FlatAppearance.BorderSize = 0
        Me.NextButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.NextButton.Image = CType(resources.GetObject("NextButton.Image"), System.Drawing.Image)
        Me.NextButton.Location = New System.Drawing.Point(64, 8)
        Me.NextButton.Name = "NextButton"
        Me.NextButton.Size = New System.Drawing.Size(26, 23)
        Me.NextButton.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.NextButton, "Next")
        '
        'LastButton
        '
        Me.LastButton.FlatAppearance.BorderSize = 0
        Me.LastButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LastButton.Image = CType(resources.GetObject("LastButton.Image"), System.Drawing.Image)
        Me.LastButton.Location = New System.Drawing.Point(96, 8)
        Me.LastButton.Name = "LastButton"
        Me.LastButton.Size = New System.Drawing.Size(26, 23)
        Me.LastButton.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.LastButton, "Last")
        '
        'QuestionTypeComboBox
        '
        Me.QuestionTypeComboBox.BackColorGradient1 = System.Drawing.Color.Blue
        Me.QuestionTypeComboBox.BackColorGradient2 = System.Drawing.Color.LightBlue
        Me.QuestionTypeComboBox.BackColors = System.Drawing.SystemColors.Window
        Me.QuestionTypeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.QuestionTypeComboBox.FocusBackColor = System.Drawing.Color.LightGray
        Me.QuestionTypeComboBox.FocusBackColorGradient1 = System.Drawing.Color.Red
        Me.QuestionTypeComboBox.FocusBackColorGradient2 = System.Drawing.Color.LightCoral
        Me.QuestionTypeComboBox.FocusGradient = False
        Me.QuestionTypeComboBox.Gradient = False
        Me.QuestionTypeComboBox.Location = New System.Drawing.Point(432, 79)
        Me.QuestionTypeComboBox.Name = "QuestionTypeComboBox"
        Me.QuestionTypeComboBox.Size = New System.Drawing.Size(263, 21)
        Me.QuestionTypeComboBox.TabIndex = 14
        '
        'ExitButton
        '
        Me.ExitButton.BackColor = System.Drawing.Color.Transparent
        Me.ExitButton.FlatAppearance.BorderSize = 0
        Me.ExitButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ExitButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExitButton.Location = New System.Drawing.Point(663, 582)
        Me.ExitButton.Name = "ExitButton"
        Me.ExitButton.Size = New System.Drawing.Size(48, 23)
        Me.ExitButton.TabIndex = 24
        Me.ExitButton.Text = "E&xit"
        Me.ExitButton.UseVisualStyleBackColor = False
        '
        'ClearButton
        '
        Me.ClearButton.BackColor = System.Drawing.Color.Transparent
        Me.ClearButton.FlatAppearance.BorderSize = 0
        Me.ClearButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ClearButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClearButton.Location = New System.Drawing.Point(603, 582)
        Me.ClearButton.Name = "ClearButton"
        Me.ClearButton.Size = New System.Drawing.Size(56, 23)
        Me.ClearButton.TabIndex = 23
        Me.ClearButton.Text = "&Clear"
        Me.ClearButton.UseVisualStyleBackColor = False
        '
        'DeleteButton
        '
        Me.DeleteButton.BackColor = System.Drawing.Color.Transparent
        Me.DeleteButton.FlatAppearance.BorderSize = 0
        Me.DeleteButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DeleteButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeleteButton.Location = New System.Drawing.Point(542, 582)
        Me.DeleteButton.Name = "DeleteButton"
        Me.DeleteButton.Size = New System.Drawing.Size(56, 23)
        Me.DeleteButton.TabIndex = 22
        Me.DeleteButton.Text = "&Delete"
        Me.DeleteButton.UseVisualStyleBackColor = False
        Me.DeleteButton.Visible = False
        '
        'SaveButton
        '
        Me.SaveButton.BackColor = System.Drawing.Color.Transparent
        Me.SaveButton.FlatAppearance.BorderSize = 0
        Me.SaveButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SaveButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveButton.Location = New System.Drawing.Point(480, 582)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(56, 23)
        Me.SaveButton.TabIndex = 21
        Me.SaveButton.Text = "&Save"
        Me.SaveButton.UseVisualStyleBackColor = False
        '
        'ChapterComboBox
        '
        Me.ChapterComboBox.BackColorGradient1 = System.Drawing.Color.Blue
        Me.ChapterComboBox.BackColorGradient2 = System.Drawing.Color.LightBlue
        Me.ChapterComboBox.BackColors = System.Drawing.SystemColors.Window
        Me.ChapterComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ChapterComboBox.FocusBackColor = System.Drawing.Color.LightGray
        Me.ChapterComboBox.FocusBackColorGradient1 = System.Drawing.Color.Red
        Me.ChapterComboBox.FocusBackColorGradient2 = System.Drawing.Color.LightCoral
        Me.ChapterComboBox.FocusGradient = False
        Me.ChapterComboBox.Gradient = False
        Me.ChapterComboBox.Location = New System.Drawing.Point(81, 46)
        Me.ChapterComboBox.Name = "ChapterComboBox"
        Me.ChapterComboBox.Size = New System.Drawing.Size(240, 21)
        Me.ChapterComboBox.TabIndex = 7
        '
        'SubjectComboBox
        '
        Me.SubjectComboBox.BackColorGradient1 = System.Drawing.Color.Blue
        Me.SubjectComboBox.BackColorGradient2 = System.Drawing.Color.LightBlue
        Me.SubjectComboBox.BackColors = System.Drawing.SystemColors.Window
        Me.SubjectComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SubjectComboBox.FocusBackColor = System.Drawing.Color.LightGray
        Me.SubjectComboBox.FocusBackColorGradient1 = System.Drawing.Color.Red
        Me.SubjectComboBox.FocusBackColorGradient2 = System.Drawing.Color.LightCoral
        Me.SubjectComboBox.FocusGradient = False
        Me.SubjectComboBox.Gradient = False
        Me.SubjectComboBox.Location = New System.Drawing.Point(432, 14)
        Me.SubjectComboBox.Name = "SubjectComboBox"
        Me.SubjectComboBox.Size = New System.Drawing.Size(263, 21)
        Me.SubjectComboBox.TabIndex = 5
        '
        'StandardComboBox
        '
        Me.StandardComboBox.BackColorGradient1 = System.Drawing.Color.Blue
        Me.StandardComboBox.BackColorGradient2 = System.Drawing.Color.LightBlue
        Me.StandardComboBox.BackColors = System.Drawing.SystemColors.Window
        Me.StandardComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.StandardComboBox.FocusBackColor = System.Drawing.Color.LightGray
        Me.StandardComboBox.FocusBackColorGradient1 = System.Drawing.Color.Red
        Me.StandardComboBox.FocusBackColorGradient2 = System.Drawing.Color.LightCoral
        Me.StandardComboBox.FocusGradient = False
        Me.StandardComboBox.Gradient = False
        Me.StandardComboBox.Location = New System.Drawing.Point(249, 14)
        Me.StandardComboBox.Name = "StandardComboBox"
        Me.StandardComboBox.Size = New System.Drawing.Size(72, 21)
        Me.StandardComboBox.TabIndex = 3
        '
        'MediumComboBox
        '
        Me.MediumComboBox.BackColorGradient1 = System.Drawing.Color.Blue
        Me.MediumComboBox.BackColorGradient2 = System.Drawing.Color.LightBlue
        Me.MediumComboBox.BackColors = System.Drawing.SystemColors.Window
        Me.MediumComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MediumComboBox.FocusBackColor = System.Drawing.Color.LightGray
        Me.MediumComboBox.FocusBackColorGradient1 = System.Drawing.Color.Red
        Me.MediumComboBox.FocusBackColorGradient2 = System.Drawing.Color.LightCoral
        Me.MediumComboBox.FocusGradient = False
        Me.MediumComboBox.Gradient = False
        Me.MediumComboBox.Location = New System.Drawing.Point(81, 14)
        Me.MediumComboBox.Name = "MediumComboBox"
        Me.MediumComboBox.Size = New System.Drawing.Size(88, 21)
        Me.MediumComboBox.TabIndex = 1
        '
        'btnSearch
        '
        Me.btnSearch.BackColor = System.Drawing.Color.Transparent
        Me.btnSearch.FlatAppearance.BorderSize = 0
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSearch.Image = CType(resources.GetObject("btnSearch.Image"), System.Drawing.Image)
        Me.btnSearch.Location = New System.Drawing.Point(177, 582)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(26, 23)
        Me.btnSearch.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.btnSearch, "Find Question By keyword")
        Me.btnSearch.UseVisualStyleBackColor = False
        '
        'frmQuestionEditor
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(734, 650)
        Me.Controls.Add(Me.ManageQuestionTypeButton)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.MultiplePanel)
        Me.Controls.Add(Me.NormalPanel)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.QuestionPriorityComboBox)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TopicComboBox)
        Me.Controls.Add(Me.btnChapterQuestions)
        Me.Controls.Add(Me.lstBlankQNos)
        Me.Controls.Add(Me.RTB_32)
        Me.Controls.Add(Me.RTB_10)
        Me.Controls.Add(Me.RTB_9)
        Me.Controls.Add(Me.RTB_7)
        Me.Controls.Add(Me.RTB_8)
        Me.Controls.Add(Me.RTB_6)
        Me.Controls.Add(Me.RTB_4)
        Me.Controls.Add(Me.RTB_5)
        Me.Controls.Add(Me.RTB_3)
        Me.Controls.Add(Me.RTB_1)
        Me.Controls.Add(Me.SimpleTabControl1)
        Me.Controls.Add(Me.QNoTextBox)
        Me.Controls.Add(Me.richTextBoxEx1)
        Me.Controls.Add(Me.FindPanel)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.QuestionTypeComboBox)
        Me.Controls.Add(Me.SB1)
        Me.Controls.Add(Me.ExitButton)
        Me.Controls.Add(Me.ClearButton)
        Me.Controls.Add(Me.DeleteButton)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ChapterComboBox)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.SubjectComboBox)
        Me.Controls.Add(Me.StandardComboBox)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.MediumComboBox)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnSearch)
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(23, Byte), Integer))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmQuestionEditor"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Question Editor"
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EP1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FindPanel.ResumeLayout(False)
        CType(Me.SimpleTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TB_General.ResumeLayout(False)
        Me.TB_Font.ResumeLayout(False)
        Me.SimpleTabPage4.ResumeLayout(False)
        Me.MultiplePanel.ResumeLayout(False)
        Me.NormalPanel.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
