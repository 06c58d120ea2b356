Partial Class MainScreen
    Inherits SkinForm

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents lbl_Title As RenleLiaScreenTitle

    Private components As System.ComponentModel.IContainer
    Friend WithEvents SetUpButton As fsButton.fsButton
    Friend WithEvents UsersButton As fsButton.fsButton
    Friend WithEvents ProcessButton As fsButton.fsButton
    Friend WithEvents InputButton As fsButton.fsButton
    Friend WithEvents QMoveButton As fsButton.fsButton
    Friend WithEvents PrevPapersButton As fsButton.fsButton
    Friend WithEvents ImportQuestionsButton As fsButton.fsButton
    Friend WithEvents BackUpButton As fsButton.fsButton
    Friend WithEvents RestoreButton As fsButton.fsButton
    Friend WithEvents HelpsButton As fsButton.fsButton
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ManualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents toolStrip1 As System.Windows.Forms.ToolStrip
    Private WithEvents toolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Private WithEvents InputToolStripButton As System.Windows.Forms.ToolStripButton
    Private WithEvents OutputToolStripButton As System.Windows.Forms.ToolStripDropDownButton
    Private WithEvents PrevPapersToolStripButton As System.Windows.Forms.ToolStripButton
    Private WithEvents ExittoolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents tmr_Animation As System.Windows.Forms.Timer
    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ManualToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutoToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripDropDownButton11 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ManageSettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ManageUsersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainScreen))
        Me.lbl_Title = New RenleLiaScreenTitle(Me.components)
        Me.tmr_Animation = New System.Windows.Forms.Timer(Me.components)
        Me.SetUpButton = New fsButton.fsButton
        Me.HelpsButton = New fsButton.fsButton
        Me.RestoreButton = New fsButton.fsButton
        Me.BackUpButton = New fsButton.fsButton
        Me.ImportQuestionsButton = New fsButton.fsButton
        Me.PrevPapersButton = New fsButton.fsButton
        Me.QMoveButton = New fsButton.fsButton
        Me.UsersButton = New fsButton.fsButton
        Me.ProcessButton = New fsButton.fsButton
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ManualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AutoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InputButton = New fsButton.fsButton
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.toolStrip1 = New System.Windows.Forms.ToolStrip
        Me.toolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.InputToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.OutputToolStripButton = New System.Windows.Forms.ToolStripDropDownButton
        Me.ManualToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.AutoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.PrevPapersToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripDropDownButton11 = New System.Windows.Forms.ToolStripDropDownButton
        Me.ManageSettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ManageUsersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ExittoolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.toolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_Title
        '
        Me.lbl_Title.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Title.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Title.ForeColor = System.Drawing.Color.Black
        Me.lbl_Title.Location = New System.Drawing.Point(18, 11)
        Me.lbl_Title.Name = "lbl_Title"
        Me.lbl_Title.Size = New System.Drawing.Size(736, 32)
        Me.lbl_Title.TabIndex = 0
        Me.lbl_Title.Text = "QUICK SETTER"
        Me.lbl_Title.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SetUpButton
        '
        Me.SetUpButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SetUpButton.BackColor = System.Drawing.Color.Transparent
        Me.SetUpButton.ButtonTheme = fsButton.fsButton.Themes.Glass
        Me.SetUpButton.ForeColor = System.Drawing.Color.White
        Me.SetUpButton.Location = New System.Drawing.Point(876, 222)
        Me.SetUpButton.Name = "SetUpButton"
        Me.SetUpButton.Size = New System.Drawing.Size(113, 30)
        Me.SetUpButton.TabIndex = 0
        Me.SetUpButton.Text = "SETTINGS"
        Me.SetUpButton.ThemeColor = System.Drawing.Color.SteelBlue
        Me.SetUpButton.Visible = False
        '
        'HelpsButton
        '
        Me.HelpsButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HelpsButton.BackColor = System.Drawing.Color.Transparent
        Me.HelpsButton.ButtonTheme = fsButton.fsButton.Themes.Glass
        Me.HelpsButton.ForeColor = System.Drawing.Color.White
        Me.HelpsButton.Location = New System.Drawing.Point(876, 259)
        Me.HelpsButton.Name = "HelpsButton"
        Me.HelpsButton.Size = New System.Drawing.Size(113, 30)
        Me.HelpsButton.TabIndex = 9
        Me.HelpsButton.Text = "HELP"
        Me.HelpsButton.ThemeColor = System.Drawing.Color.SteelBlue
        Me.HelpsButton.Visible = False
        '
        'RestoreButton
        '
        Me.RestoreButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RestoreButton.BackColor = System.Drawing.Color.Transparent
        Me.RestoreButton.ButtonTheme = fsButton.fsButton.Themes.Glass
        Me.RestoreButton.ForeColor = System.Drawing.Color.White
        Me.RestoreButton.Location = New System.Drawing.Point(723, 265)
        Me.RestoreButton.Name = "RestoreButton"
        Me.RestoreButton.Size = New System.Drawing.Size(113, 30)
        Me.RestoreButton.TabIndex = 8
        Me.RestoreButton.Text = "RESTORE"
        Me.RestoreButton.ThemeColor = System.Drawing.Color.SteelBlue
        Me.RestoreButton.Visible = False
        '
        'BackUpButton
        '
        Me.BackUpButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BackUpButton.BackColor = System.Drawing.Color.Transparent
        Me.BackUpButton.ButtonTheme = fsButton.fsButton.Themes.Glass
        Me.BackUpButton.ForeColor = System.Drawing.Color.White
        Me.BackUpButton.Location = New System.Drawing.Point(757, 174)
        Me.BackUpButton.Name = "BackUpButton"
        Me.BackUpButton.Size = New System.Drawing.Size(113, 30)
        Me.BackUpButton.TabIndex = 7
        Me.BackUpButton.Text = "BACKUP"
        Me.BackUpButton.ThemeColor = System.Drawing.Color.SteelBlue
        Me.BackUpButton.Visible = False
        '
        'ImportQuestionsButton
        '
        Me.ImportQuestionsButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ImportQuestionsButton.BackColor = System.Drawing.Color.Transparent
        Me.ImportQuestionsButton.ButtonTheme = fsButton.fsButton.Themes.Glass
        Me.ImportQuestionsButton.ForeColor = System.Drawing.Color.White
        Me.ImportQuestionsButton.Location = New System.Drawing.Point(757, 220)
        Me.ImportQuestionsButton.Name = "ImportQuestionsButton"
        Me.ImportQuestionsButton.Size = New System.Drawing.Size(113, 39)
        Me.ImportQuestionsButton.TabIndex = 6
        Me.ImportQuestionsButton.Text = "IMPORT QUESTIONS"
        Me.ImportQuestionsButton.ThemeColor = System.Drawing.Color.SteelBlue
        Me.ImportQuestionsButton.Visible = False
        '
        'PrevPapersButton
        '
        Me.PrevPapersButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PrevPapersButton.BackColor = System.Drawing.Color.Transparent
        Me.PrevPapersButton.ButtonTheme = fsButton.fsButton.Themes.Glass
        Me.PrevPapersButton.ForeColor = System.Drawing.Color.White
        Me.PrevPapersButton.Location = New System.Drawing.Point(876, 186)
        Me.PrevPapersButton.Name = "PrevPapersButton"
        Me.PrevPapersButton.Size = New System.Drawing.Size(113, 30)
        Me.PrevPapersButton.TabIndex = 5
        Me.PrevPapersButton.Text = "PREV.PAPERS"
        Me.PrevPapersButton.ThemeColor = System.Drawing.Color.SteelBlue
        Me.PrevPapersButton.Visible = False
        '
        'QMoveButton
        '
        Me.QMoveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.QMoveButton.BackColor = System.Drawing.Color.Transparent
        Me.QMoveButton.ButtonTheme = fsButton.fsButton.Themes.Glass
        Me.QMoveButton.ForeColor = System.Drawing.Color.White
        Me.QMoveButton.Location = New System.Drawing.Point(876, 298)
        Me.QMoveButton.Name = "QMoveButton"
        Me.QMoveButton.Size = New System.Drawing.Size(113, 30)
        Me.QMoveButton.TabIndex = 4
        Me.QMoveButton.Text = "QUESTION MOVE"
        Me.QMoveButton.ThemeColor = System.Drawing.Color.SteelBlue
        Me.QMoveButton.Visible = False
        '
        'UsersButton
        '
        Me.UsersButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UsersButton.BackColor = System.Drawing.Color.Transparent
        Me.UsersButton.ButtonTheme = fsButton.fsButton.Themes.Glass
        Me.UsersButton.ForeColor = System.Drawing.Color.White
        Me.UsersButton.Location = New System.Drawing.Point(876, 150)
        Me.UsersButton.Name = "UsersButton"
        Me.UsersButton.Size = New System.Drawing.Size(113, 30)
        Me.UsersButton.TabIndex = 3
        Me.UsersButton.Text = "USERS"
        Me.UsersButton.ThemeColor = System.Drawing.Color.SteelBlue
        Me.UsersButton.Visible = False
        '
        'ProcessButton
        '
        Me.ProcessButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProcessButton.BackColor = System.Drawing.Color.Transparent
        Me.ProcessButton.ButtonTheme = fsButton.fsButton.Themes.Glass
        Me.ProcessButton.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ProcessButton.ForeColor = System.Drawing.Color.White
        Me.ProcessButton.Location = New System.Drawing.Point(876, 114)
        Me.ProcessButton.Name = "ProcessButton"
        Me.ProcessButton.Size = New System.Drawing.Size(113, 30)
        Me.ProcessButton.TabIndex = 2
        Me.ProcessButton.Text = "OUTPUT"
        Me.ProcessButton.ThemeColor = System.Drawing.Color.SteelBlue
        Me.ProcessButton.Visible = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ManualToolStripMenuItem, Me.AutoToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(115, 48)
        '
        'ManualToolStripMenuItem
        '
        Me.ManualToolStripMenuItem.Name = "ManualToolStripMenuItem"
        Me.ManualToolStripMenuItem.Size = New System.Drawing.Size(114, 22)
        Me.ManualToolStripMenuItem.Text = "Manual"
        '
        'AutoToolStripMenuItem
        '
        Me.AutoToolStripMenuItem.Name = "AutoToolStripMenuItem"
        Me.AutoToolStripMenuItem.Size = New System.Drawing.Size(114, 22)
        Me.AutoToolStripMenuItem.Text = "Auto"
        '
        'InputButton
        '
        Me.InputButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InputButton.BackColor = System.Drawing.Color.Transparent
        Me.InputButton.ButtonTheme = fsButton.fsButton.Themes.Glass
        Me.InputButton.ForeColor = System.Drawing.Color.White
        Me.InputButton.Location = New System.Drawing.Point(876, 78)
        Me.InputButton.Name = "InputButton"
        Me.InputButton.Size = New System.Drawing.Size(113, 30)
        Me.InputButton.TabIndex = 1
        Me.InputButton.Text = "INPUT"
        Me.InputButton.ThemeColor = System.Drawing.Color.SteelBlue
        Me.InputButton.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.quicksetter_MDI
        Me.PictureBox1.Location = New System.Drawing.Point(186, 158)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(793, 434)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 10
        Me.PictureBox1.TabStop = False
        '
        'toolStrip1
        '
        Me.toolStrip1.AutoSize = False
        Me.toolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.toolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolStripLabel1, Me.InputToolStripButton, Me.OutputToolStripButton, Me.PrevPapersToolStripButton, Me.ToolStripDropDownButton11, Me.HelpToolStripButton, Me.ExittoolStripButton1})
        Me.toolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.toolStrip1.Location = New System.Drawing.Point(19, 51)
        Me.toolStrip1.Name = "toolStrip1"
        Me.toolStrip1.Size = New System.Drawing.Size(150, 684)
        Me.toolStrip1.TabIndex = 4
        Me.toolStrip1.Text = "toolStrip1"
        '
        'toolStripLabel1
        '
        Me.toolStripLabel1.AutoSize = False
        Me.toolStripLabel1.Name = "toolStripLabel1"
        Me.toolStripLabel1.Size = New System.Drawing.Size(148, 30)
        '
        'InputToolStripButton
        '
        Me.InputToolStripButton.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InputToolStripButton.Image = CType(resources.GetObject("InputToolStripButton.Image"), System.Drawing.Image)
        Me.InputToolStripButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.InputToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.InputToolStripButton.Name = "InputToolStripButton"
        Me.InputToolStripButton.Size = New System.Drawing.Size(148, 82)
        Me.InputToolStripButton.Text = "&QUESTION BANK"
        Me.InputToolStripButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'OutputToolStripButton
        '
        Me.OutputToolStripButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ManualToolStripMenuItem1, Me.AutoToolStripMenuItem1})
        Me.OutputToolStripButton.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OutputToolStripButton.Image = CType(resources.GetObject("OutputToolStripButton.Image"), System.Drawing.Image)
        Me.OutputToolStripButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.OutputToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OutputToolStripButton.Name = "OutputToolStripButton"
        Me.OutputToolStripButton.Size = New System.Drawing.Size(148, 82)
        Me.OutputToolStripButton.Text = "&GENERATE PAPER"
        Me.OutputToolStripButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ManualToolStripMenuItem1
        '
        Me.ManualToolStripMenuItem1.Name = "ManualToolStripMenuItem1"
        Me.ManualToolStripMenuItem1.Size = New System.Drawing.Size(111, 22)
        Me.ManualToolStripMenuItem1.Text = "Manual"
        '
        'AutoToolStripMenuItem1
        '
        Me.AutoToolStripMenuItem1.Name = "AutoToolStripMenuItem1"
        Me.AutoToolStripMenuItem1.Size = New System.Drawing.Size(111, 22)
        Me.AutoToolStripMenuItem1.Text = "Auto"
        '
        'PrevPapersToolStripButton
        '
        Me.PrevPapersToolStripButton.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrevPapersToolStripButton.Image = CType(resources.GetObject("PrevPapersToolStripButton.Image"), System.Drawing.Image)
        Me.PrevPapersToolStripButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.PrevPapersToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrevPapersToolStripButton.Name = "PrevPapersToolStripButton"
        Me.PrevPapersToolStripButton.Size = New System.Drawing.Size(148, 82)
        Me.PrevPapersToolStripButton.Text = "PREV.PAPERS"
        Me.PrevPapersToolStripButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripDropDownButton11
        '
        Me.ToolStripDropDownButton11.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ManageSettingsToolStripMenuItem, Me.ManageUsersToolStripMenuItem})
        Me.ToolStripDropDownButton11.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripDropDownButton11.Image = CType(resources.GetObject("ToolStripDropDownButton11.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton11.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripDropDownButton11.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton11.Name = "ToolStripDropDownButton11"
        Me.ToolStripDropDownButton11.Size = New System.Drawing.Size(148, 82)
        Me.ToolStripDropDownButton11.Text = "ADMIN"
        Me.ToolStripDropDownButton11.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ManageSettingsToolStripMenuItem
        '
        Me.ManageSettingsToolStripMenuItem.Image = CType(resources.GetObject("ManageSettingsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ManageSettingsToolStripMenuItem.Name = "ManageSettingsToolStripMenuItem"
        Me.ManageSettingsToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.ManageSettingsToolStripMenuItem.Text = "Manage Settings"
        '
        'ManageUsersToolStripMenuItem
        '
        Me.ManageUsersToolStripMenuItem.Image = CType(resources.GetObject("ManageUsersToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ManageUsersToolStripMenuItem.Name = "ManageUsersToolStripMenuItem"
        Me.ManageUsersToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.ManageUsersToolStripMenuItem.Text = "Manage Users"
        '
        'HelpToolStripButton
        '
        Me.HelpToolStripButton.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.HelpToolStripButton.Image = CType(resources.GetObject("HelpToolStripButton.Image"), System.Drawing.Image)
        Me.HelpToolStripButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.HelpToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HelpToolStripButton.Name = "HelpToolStripButton"
        Me.HelpToolStripButton.Size = New System.Drawing.Size(148, 82)
        Me.HelpToolStripButton.Text = "HELP"
        Me.HelpToolStripButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ExittoolStripButton1
        '
        Me.ExittoolStripButton1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExittoolStripButton1.Image = CType(resources.GetObject("ExittoolStripButton1.Image"), System.Drawing.Image)
        Me.ExittoolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ExittoolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ExittoolStripButton1.Name = "ExittoolStripButton1"
        Me.ExittoolStripButton1.Size = New System.Drawing.Size(148, 68)
        Me.ExittoolStripButton1.Text = "E&xit"
        Me.ExittoolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'MainScreen
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(1024, 650)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.SetUpButton)
        Me.Controls.Add(Me.toolStrip1)
        Me.Controls.Add(Me.HelpsButton)
        Me.Controls.Add(Me.lbl_Title)
        Me.Controls.Add(Me.RestoreButton)
        Me.Controls.Add(Me.BackUpButton)
        Me.Controls.Add(Me.InputButton)
        Me.Controls.Add(Me.ImportQuestionsButton)
        Me.Controls.Add(Me.ProcessButton)
        Me.Controls.Add(Me.PrevPapersButton)
        Me.Controls.Add(Me.UsersButton)
        Me.Controls.Add(Me.QMoveButton)
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(23, Byte), Integer))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.Name = "MainScreen"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "QBank"
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.toolStrip1.ResumeLayout(False)
        Me.toolStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
