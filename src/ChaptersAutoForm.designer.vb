<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ChaptersAutoForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ChaptersAutoForm))
        Me.SelectAllLinkLabel = New System.Windows.Forms.LinkLabel()
        Me.ChaptersTreeView = New System.Windows.Forms.TreeView()
        Me.TopicsDataGridView = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SectionQuestionsTextBox = New System.Windows.Forms.TextBox()
        Me.MoveButton = New QuestionBank.VistaButton(Me.components)
        Me.btnStart = New QuestionBank.VistaButton(Me.components)
        Me.TopicId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TopicName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AvailableQuestions = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NoofQuestions = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.TopicsDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SelectAllLinkLabel
        '
        Me.SelectAllLinkLabel.AutoSize = True
        Me.SelectAllLinkLabel.Location = New System.Drawing.Point(215, 9)
        Me.SelectAllLinkLabel.Name = "SelectAllLinkLabel"
        Me.SelectAllLinkLabel.Size = New System.Drawing.Size(51, 13)
        Me.SelectAllLinkLabel.TabIndex = 56
        Me.SelectAllLinkLabel.TabStop = True
        Me.SelectAllLinkLabel.Text = "Select All"
        '
        'ChaptersTreeView
        '
        Me.ChaptersTreeView.CheckBoxes = True
        Me.ChaptersTreeView.Location = New System.Drawing.Point(13, 31)
        Me.ChaptersTreeView.Name = "ChaptersTreeView"
        Me.ChaptersTreeView.Size = New System.Drawing.Size(267, 186)
        Me.ChaptersTreeView.TabIndex = 57
        '
        'TopicsDataGridView
        '
        Me.TopicsDataGridView.AllowUserToAddRows = False
        Me.TopicsDataGridView.AllowUserToDeleteRows = False
        Me.TopicsDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.TopicsDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TopicId, Me.TopicName, Me.AvailableQuestions, Me.NoofQuestions})
        Me.TopicsDataGridView.Location = New System.Drawing.Point(332, 31)
        Me.TopicsDataGridView.Name = "TopicsDataGridView"
        Me.TopicsDataGridView.RowHeadersWidth = 21
        Me.TopicsDataGridView.Size = New System.Drawing.Size(381, 186)
        Me.TopicsDataGridView.TabIndex = 59
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(520, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 13)
        Me.Label1.TabIndex = 60
        Me.Label1.Text = "Section Questions:"
        '
        'SectionQuestionsTextBox
        '
        Me.SectionQuestionsTextBox.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SectionQuestionsTextBox.Enabled = False
        Me.SectionQuestionsTextBox.Location = New System.Drawing.Point(622, 6)
        Me.SectionQuestionsTextBox.Name = "SectionQuestionsTextBox"
        Me.SectionQuestionsTextBox.Size = New System.Drawing.Size(71, 20)
        Me.SectionQuestionsTextBox.TabIndex = 61
        '
        'MoveButton
        '
        Me.MoveButton.FlatAppearance.BorderSize = 0
        Me.MoveButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MoveButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MoveButton.ForeColor = System.Drawing.Color.Black
        Me.MoveButton.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.MoveButton.Location = New System.Drawing.Point(286, 104)
        Me.MoveButton.Name = "MoveButton"
        Me.MoveButton.Size = New System.Drawing.Size(40, 23)
        Me.MoveButton.TabIndex = 58
        Me.MoveButton.Text = ">>>"
        '
        'btnStart
        '
        Me.btnStart.FlatAppearance.BorderSize = 0
        Me.btnStart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStart.ForeColor = System.Drawing.Color.Black
        Me.btnStart.Image = CType(resources.GetObject("btnStart.Image"), System.Drawing.Image)
        Me.btnStart.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnStart.Location = New System.Drawing.Point(13, 223)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(60, 23)
        Me.btnStart.TabIndex = 55
        Me.btnStart.Text = "OK"
        '
        'TopicId
        '
        Me.TopicId.DataPropertyName = "TopicId"
        Me.TopicId.HeaderText = "TopicId"
        Me.TopicId.Name = "TopicId"
        Me.TopicId.ReadOnly = True
        Me.TopicId.Visible = False
        '
        'TopicName
        '
        Me.TopicName.DataPropertyName = "TopicName"
        Me.TopicName.HeaderText = "Topic Name"
        Me.TopicName.Name = "TopicName"
        Me.TopicName.ReadOnly = True
        Me.TopicName.Width = 200
        '
        'AvailableQuestions
        '
        Me.AvailableQuestions.DataPropertyName = "AvailableQuestions"
        Me.AvailableQuestions.HeaderText = "Available Questions"
        Me.AvailableQuestions.Name = "AvailableQuestions"
        Me.AvailableQuestions.ReadOnly = True
        Me.AvailableQuestions.Width = 70
        '
        'NoofQuestions
        '
        Me.NoofQuestions.DataPropertyName = "NoofQuestions"
        Me.NoofQuestions.HeaderText = "No of Questions"
        Me.NoofQuestions.Name = "NoofQuestions"
        Me.NoofQuestions.Width = 70
        '
        'ChaptersAutoForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(725, 258)
        Me.Controls.Add(Me.SectionQuestionsTextBox)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TopicsDataGridView)
        Me.Controls.Add(Me.MoveButton)
        Me.Controls.Add(Me.ChaptersTreeView)
        Me.Controls.Add(Me.SelectAllLinkLabel)
        Me.Controls.Add(Me.btnStart)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ChaptersAutoForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Chapters Auto"
        CType(Me.TopicsDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnStart As QuestionBank.VistaButton
    Friend WithEvents SelectAllLinkLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents ChaptersTreeView As System.Windows.Forms.TreeView
    Friend WithEvents MoveButton As QuestionBank.VistaButton
    Friend WithEvents TopicsDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents SectionQuestionsTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TopicId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TopicName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AvailableQuestions As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NoofQuestions As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
