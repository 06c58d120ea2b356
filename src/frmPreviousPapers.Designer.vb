<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPreviousPapers
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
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
        Me.components = New System.ComponentModel.Container
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.Label1 = New System.Windows.Forms.Label
        Me.MediumComboBox = New System.Windows.Forms.ComboBox
        Me.StandardComboBox = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.ExamNameComboBox = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.ShowButton = New QuestionBank.VistaButton(Me.components)
        Me.tDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.tTime = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ExamName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Standard = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Subject = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_FileName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FileButton = New System.Windows.Forms.DataGridViewButtonColumn
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = "Delete Paper"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.tDate, Me.tTime, Me.ExamName, Me.Standard, Me.Subject, Me.col_FileName, Me.FileButton})
        Me.DataGridView1.Location = New System.Drawing.Point(12, 46)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(728, 339)
        Me.DataGridView1.TabIndex = 59
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 15)
        Me.Label1.TabIndex = 60
        Me.Label1.Text = "Medium:"
        '
        'MediumComboBox
        '
        Me.MediumComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MediumComboBox.FormattingEnabled = True
        Me.MediumComboBox.Location = New System.Drawing.Point(71, 6)
        Me.MediumComboBox.Name = "MediumComboBox"
        Me.MediumComboBox.Size = New System.Drawing.Size(115, 23)
        Me.MediumComboBox.TabIndex = 61
        '
        'StandardComboBox
        '
        Me.StandardComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.StandardComboBox.FormattingEnabled = True
        Me.StandardComboBox.Location = New System.Drawing.Point(254, 6)
        Me.StandardComboBox.Name = "StandardComboBox"
        Me.StandardComboBox.Size = New System.Drawing.Size(144, 23)
        Me.StandardComboBox.TabIndex = 63
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(192, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 15)
        Me.Label2.TabIndex = 62
        Me.Label2.Text = "Standard:"
        '
        'ExamNameComboBox
        '
        Me.ExamNameComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ExamNameComboBox.FormattingEnabled = True
        Me.ExamNameComboBox.Location = New System.Drawing.Point(489, 6)
        Me.ExamNameComboBox.Name = "ExamNameComboBox"
        Me.ExamNameComboBox.Size = New System.Drawing.Size(185, 23)
        Me.ExamNameComboBox.TabIndex = 65
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(404, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(79, 15)
        Me.Label3.TabIndex = 64
        Me.Label3.Text = "Exam Name:"
        '
        'ShowButton
        '
        Me.ShowButton.FlatAppearance.BorderSize = 0
        Me.ShowButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ShowButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ShowButton.ForeColor = System.Drawing.Color.Black
        Me.ShowButton.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ShowButton.Location = New System.Drawing.Point(680, 6)
        Me.ShowButton.Name = "ShowButton"
        Me.ShowButton.Size = New System.Drawing.Size(60, 23)
        Me.ShowButton.TabIndex = 76
        Me.ShowButton.Text = "Show"
        '
        'tDate
        '
        Me.tDate.DataPropertyName = "tDate"
        Me.tDate.HeaderText = "Date"
        Me.tDate.Name = "tDate"
        '
        'tTime
        '
        Me.tTime.DataPropertyName = "tTime"
        Me.tTime.HeaderText = "Time"
        Me.tTime.Name = "tTime"
        Me.tTime.Width = 70
        '
        'ExamName
        '
        Me.ExamName.DataPropertyName = "examName"
        Me.ExamName.HeaderText = "Exam Name"
        Me.ExamName.Name = "ExamName"
        Me.ExamName.Width = 150
        '
        'Standard
        '
        Me.Standard.DataPropertyName = "ClassName"
        Me.Standard.HeaderText = "Standard"
        Me.Standard.Name = "Standard"
        Me.Standard.Width = 70
        '
        'Subject
        '
        Me.Subject.DataPropertyName = "SubjectNames"
        Me.Subject.HeaderText = "Subject"
        Me.Subject.Name = "Subject"
        Me.Subject.Width = 200
        '
        'col_FileName
        '
        Me.col_FileName.DataPropertyName = "FileName"
        Me.col_FileName.HeaderText = "FileName"
        Me.col_FileName.Name = "col_FileName"
        Me.col_FileName.Visible = False
        '
        'FileButton
        '
        Me.FileButton.DataPropertyName = "FileButton"
        Me.FileButton.HeaderText = "Paper"
        Me.FileButton.Name = "FileButton"
        Me.FileButton.Width = 70
        '
        'frmPreviousPapers
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(752, 397)
        Me.Controls.Add(Me.ShowButton)
        Me.Controls.Add(Me.ExamNameComboBox)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.StandardComboBox)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.MediumComboBox)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DataGridView1)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(23, Byte), Integer))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPreviousPapers"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Previous Question Papers"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu

    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents MediumComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents StandardComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ExamNameComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ShowButton As QuestionBank.VistaButton
    Friend WithEvents tDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tTime As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ExamName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Standard As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Subject As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_FileName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FileButton As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
End Class
