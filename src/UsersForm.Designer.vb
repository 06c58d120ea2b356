<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UsersForm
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
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.UsersDataGridView = New System.Windows.Forms.DataGridView
        Me.UserId = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Password = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Entry = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.Modify = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.Delete = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.QPPrepare = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.SaveButton = New QuestionBank.VistaButton
        Me.CloseButton = New QuestionBank.VistaButton
        CType(Me.UsersDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UsersDataGridView
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.UsersDataGridView.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.UsersDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.UsersDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.UserId, Me.Password, Me.Entry, Me.Modify, Me.Delete, Me.QPPrepare})
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.UsersDataGridView.DefaultCellStyle = DataGridViewCellStyle6
        Me.UsersDataGridView.Location = New System.Drawing.Point(15, 19)
        Me.UsersDataGridView.Name = "UsersDataGridView"
        Me.UsersDataGridView.Size = New System.Drawing.Size(606, 237)
        Me.UsersDataGridView.TabIndex = 61
        '
        'UserId
        '
        Me.UserId.DataPropertyName = "UserId"
        Me.UserId.HeaderText = "USER ID"
        Me.UserId.Name = "UserId"
        Me.UserId.Width = 140
        '
        'Password
        '
        Me.Password.DataPropertyName = "Password"
        Me.Password.HeaderText = "PASSWORD"
        Me.Password.Name = "Password"
        '
        'Entry
        '
        Me.Entry.DataPropertyName = "QuestionEntry"
        Me.Entry.HeaderText = "QUESTION ENTRY"
        Me.Entry.Items.AddRange(New Object() {"Yes", "No"})
        Me.Entry.Name = "Entry"
        Me.Entry.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Entry.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Entry.Width = 70
        '
        'Modify
        '
        Me.Modify.DataPropertyName = "QuestionModify"
        Me.Modify.HeaderText = "QUESTION MODIFY"
        Me.Modify.Items.AddRange(New Object() {"Yes", "No"})
        Me.Modify.Name = "Modify"
        Me.Modify.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Modify.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Modify.Width = 70
        '
        'Delete
        '
        Me.Delete.DataPropertyName = "QuestionDelete"
        Me.Delete.HeaderText = "QUESTION DELETE"
        Me.Delete.Items.AddRange(New Object() {"Yes", "No"})
        Me.Delete.Name = "Delete"
        Me.Delete.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Delete.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Delete.Width = 70
        '
        'QPPrepare
        '
        Me.QPPrepare.DataPropertyName = "QPPrepare"
        Me.QPPrepare.HeaderText = "QP PREPARATION"
        Me.QPPrepare.Items.AddRange(New Object() {"Yes", "No"})
        Me.QPPrepare.Name = "QPPrepare"
        Me.QPPrepare.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.QPPrepare.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.QPPrepare.Width = 90
        '
        'SaveButton
        '
        Me.SaveButton.FlatAppearance.BorderSize = 0
        Me.SaveButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SaveButton.Location = New System.Drawing.Point(496, 262)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(59, 23)
        Me.SaveButton.TabIndex = 62
        Me.SaveButton.Text = "&Save"
        Me.SaveButton.UseVisualStyleBackColor = True
        '
        'CloseButton
        '
        Me.CloseButton.FlatAppearance.BorderSize = 0
        Me.CloseButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CloseButton.Location = New System.Drawing.Point(562, 262)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(59, 23)
        Me.CloseButton.TabIndex = 63
        Me.CloseButton.Text = "&Close"
        Me.CloseButton.UseVisualStyleBackColor = True
        '
        'UsersForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(647, 304)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.UsersDataGridView)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "UsersForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "User Privilages"
        CType(Me.UsersDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UsersDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents SaveButton As QuestionBank.VistaButton
    Friend WithEvents CloseButton As QuestionBank.VistaButton
    Friend WithEvents UserId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Password As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Entry As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Modify As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Delete As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents QPPrepare As System.Windows.Forms.DataGridViewComboBoxColumn

End Class
