<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Multi_SubjectsForm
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
        Me.SubjectsListView = New System.Windows.Forms.ListView()
        Me.columnHeader7 = New System.Windows.Forms.ColumnHeader()
        Me.columnHeader8 = New System.Windows.Forms.ColumnHeader()
        Me.SubjectsDataGridView = New System.Windows.Forms.DataGridView()
        Me.subject = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.subjectid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveButton = New QuestionBank.VistaButton(Me.components)
        Me.MoveNextButton = New QuestionBank.VistaButton(Me.components)
        CType(Me.SubjectsDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'SubjectsListView
        '
        Me.SubjectsListView.CheckBoxes = True
        Me.SubjectsListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.columnHeader7, Me.columnHeader8})
        Me.SubjectsListView.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.SubjectsListView.Location = New System.Drawing.Point(12, 12)
        Me.SubjectsListView.Name = "SubjectsListView"
        Me.SubjectsListView.Size = New System.Drawing.Size(170, 185)
        Me.SubjectsListView.TabIndex = 3
        Me.SubjectsListView.UseCompatibleStateImageBehavior = False
        Me.SubjectsListView.View = System.Windows.Forms.View.Details
        '
        'columnHeader7
        '
        Me.columnHeader7.Text = "Subject"
        Me.columnHeader7.Width = 147
        '
        'columnHeader8
        '
        Me.columnHeader8.Text = "SubjectId"
        Me.columnHeader8.Width = 0
        '
        'SubjectsDataGridView
        '
        Me.SubjectsDataGridView.AllowUserToDeleteRows = False
        Me.SubjectsDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.SubjectsDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.subject, Me.subjectid})
        Me.SubjectsDataGridView.ContextMenuStrip = Me.ContextMenuStrip1
        Me.SubjectsDataGridView.Location = New System.Drawing.Point(227, 12)
        Me.SubjectsDataGridView.Name = "SubjectsDataGridView"
        Me.SubjectsDataGridView.Size = New System.Drawing.Size(317, 185)
        Me.SubjectsDataGridView.TabIndex = 8
        '
        'subject
        '
        Me.subject.DataPropertyName = "SubjectName"
        Me.subject.HeaderText = "Subject"
        Me.subject.Name = "subject"
        Me.subject.Width = 250
        '
        'subjectid
        '
        Me.subjectid.DataPropertyName = "SubjectId"
        Me.subjectid.HeaderText = "subjectid"
        Me.subjectid.Name = "subjectid"
        Me.subjectid.Visible = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(108, 26)
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(107, 22)
        Me.DeleteToolStripMenuItem.Text = "Delete"
        '
        'SaveButton
        '
        Me.SaveButton.FlatAppearance.BorderSize = 0
        Me.SaveButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SaveButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SaveButton.ForeColor = System.Drawing.Color.Black
        Me.SaveButton.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.SaveButton.Location = New System.Drawing.Point(227, 203)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(61, 23)
        Me.SaveButton.TabIndex = 77
        Me.SaveButton.Text = "Save"
        '
        'MoveNextButton
        '
        Me.MoveNextButton.FlatAppearance.BorderSize = 0
        Me.MoveNextButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MoveNextButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.MoveNextButton.ForeColor = System.Drawing.Color.Black
        Me.MoveNextButton.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.MoveNextButton.Location = New System.Drawing.Point(188, 52)
        Me.MoveNextButton.Name = "MoveNextButton"
        Me.MoveNextButton.Size = New System.Drawing.Size(33, 23)
        Me.MoveNextButton.TabIndex = 76
        Me.MoveNextButton.Text = ">>>"
        Me.MoveNextButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Multi_SubjectsForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(561, 266)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.MoveNextButton)
        Me.Controls.Add(Me.SubjectsDataGridView)
        Me.Controls.Add(Me.SubjectsListView)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Multi_SubjectsForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Multiple Subjects"
        CType(Me.SubjectsDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents SubjectsListView As System.Windows.Forms.ListView
    Private WithEvents columnHeader7 As System.Windows.Forms.ColumnHeader
    Private WithEvents columnHeader8 As System.Windows.Forms.ColumnHeader
    Private WithEvents SubjectsDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents MoveNextButton As QuestionBank.VistaButton
    Friend WithEvents SaveButton As QuestionBank.VistaButton
    Friend WithEvents subject As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents subjectid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
