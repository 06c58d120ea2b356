<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Multi_ChaptersForm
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
        Me.ChaptersDataGridView = New System.Windows.Forms.DataGridView()
        Me.subject = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.subjectid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveButton = New VistaButton(Me.components)
        CType(Me.ChaptersDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ChaptersDataGridView
        '
        Me.ChaptersDataGridView.AllowUserToDeleteRows = False
        Me.ChaptersDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ChaptersDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.subject, Me.subjectid})
        Me.ChaptersDataGridView.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ChaptersDataGridView.Location = New System.Drawing.Point(12, 12)
        Me.ChaptersDataGridView.Name = "ChaptersDataGridView"
        Me.ChaptersDataGridView.Size = New System.Drawing.Size(317, 313)
        Me.ChaptersDataGridView.TabIndex = 79
        '
        'subject
        '
        Me.subject.DataPropertyName = "ChapterName"
        Me.subject.HeaderText = "Chapter"
        Me.subject.Name = "subject"
        Me.subject.Width = 250
        '
        'subjectid
        '
        Me.subjectid.DataPropertyName = "ChapterId"
        Me.subjectid.HeaderText = "chapterid"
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
        Me.SaveButton.Location = New System.Drawing.Point(12, 331)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(58, 23)
        Me.SaveButton.TabIndex = 81
        Me.SaveButton.Text = "Save"
        '
        'Multi_ChaptersForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(341, 366)
        Me.Controls.Add(Me.ChaptersDataGridView)
        Me.Controls.Add(Me.SaveButton)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Multi_ChaptersForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Multiple Chapters"
        CType(Me.ChaptersDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SaveButton As VistaButton
    Private WithEvents ChaptersDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents subject As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents subjectid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
