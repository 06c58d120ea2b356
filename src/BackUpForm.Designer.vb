<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BackUpForm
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.BrowseTextBox = New System.Windows.Forms.TextBox
        Me.BrowseButton = New QuestionBank.VistaButton
        Me.BackUpButton = New QuestionBank.VistaButton
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(12, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(117, 16)
        Me.Label1.TabIndex = 53
        Me.Label1.Text = "BackUp Directory:"
        '
        'BrowseTextBox
        '
        Me.BrowseTextBox.Enabled = False
        Me.BrowseTextBox.Location = New System.Drawing.Point(15, 55)
        Me.BrowseTextBox.Name = "BrowseTextBox"
        Me.BrowseTextBox.Size = New System.Drawing.Size(274, 22)
        Me.BrowseTextBox.TabIndex = 54
        '
        'BrowseButton
        '
        Me.BrowseButton.Location = New System.Drawing.Point(295, 55)
        Me.BrowseButton.Name = "BrowseButton"
        Me.BrowseButton.Size = New System.Drawing.Size(26, 23)
        Me.BrowseButton.TabIndex = 55
        Me.BrowseButton.Text = "..."
        Me.BrowseButton.UseVisualStyleBackColor = True
        '
        'BackUpButton
        '
        Me.BackUpButton.Location = New System.Drawing.Point(15, 83)
        Me.BackUpButton.Name = "BackUpButton"
        Me.BackUpButton.Size = New System.Drawing.Size(74, 25)
        Me.BackUpButton.TabIndex = 56
        Me.BackUpButton.Text = "BackUp"
        Me.BackUpButton.UseVisualStyleBackColor = True
        '
        'BackUpForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(353, 144)
        Me.Controls.Add(Me.BackUpButton)
        Me.Controls.Add(Me.BrowseButton)
        Me.Controls.Add(Me.BrowseTextBox)
        Me.Controls.Add(Me.Label1)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BackUpForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BackUp"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BrowseTextBox As System.Windows.Forms.TextBox
    Friend WithEvents BrowseButton As QuestionBank.VistaButton
    Friend WithEvents BackUpButton As QuestionBank.VistaButton
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
End Class
