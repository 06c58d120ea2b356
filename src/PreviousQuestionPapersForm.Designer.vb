<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PreviousQuestionPapersForm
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.FromDateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.ToDateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.RepeatRadioButton = New System.Windows.Forms.RadioButton()
        Me.NotRepeatRadioButton = New System.Windows.Forms.RadioButton()
        Me.btnStart = New QuestionBank.VistaButton(Me.components)
        Me.AllRadioButton = New System.Windows.Forms.RadioButton()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "From Date:"
        '
        'FromDateTimePicker
        '
        Me.FromDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.FromDateTimePicker.Location = New System.Drawing.Point(92, 15)
        Me.FromDateTimePicker.Name = "FromDateTimePicker"
        Me.FromDateTimePicker.Size = New System.Drawing.Size(100, 22)
        Me.FromDateTimePicker.TabIndex = 1
        '
        'ToDateTimePicker
        '
        Me.ToDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.ToDateTimePicker.Location = New System.Drawing.Point(92, 50)
        Me.ToDateTimePicker.Name = "ToDateTimePicker"
        Me.ToDateTimePicker.Size = New System.Drawing.Size(100, 22)
        Me.ToDateTimePicker.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "To Date:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 90)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 16)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Type:"
        '
        'RepeatRadioButton
        '
        Me.RepeatRadioButton.AutoSize = True
        Me.RepeatRadioButton.Location = New System.Drawing.Point(92, 88)
        Me.RepeatRadioButton.Name = "RepeatRadioButton"
        Me.RepeatRadioButton.Size = New System.Drawing.Size(180, 20)
        Me.RepeatRadioButton.TabIndex = 5
        Me.RepeatRadioButton.Text = "Only Repeated Questions"
        Me.RepeatRadioButton.UseVisualStyleBackColor = True
        '
        'NotRepeatRadioButton
        '
        Me.NotRepeatRadioButton.AutoSize = True
        Me.NotRepeatRadioButton.Location = New System.Drawing.Point(92, 114)
        Me.NotRepeatRadioButton.Name = "NotRepeatRadioButton"
        Me.NotRepeatRadioButton.Size = New System.Drawing.Size(174, 20)
        Me.NotRepeatRadioButton.TabIndex = 6
        Me.NotRepeatRadioButton.Text = "Not Repeated Questions"
        Me.NotRepeatRadioButton.UseVisualStyleBackColor = True
        '
        'btnStart
        '
        Me.btnStart.FlatAppearance.BorderSize = 0
        Me.btnStart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStart.ForeColor = System.Drawing.Color.Black
        Me.btnStart.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnStart.Location = New System.Drawing.Point(92, 176)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(66, 23)
        Me.btnStart.TabIndex = 56
        Me.btnStart.Text = "OK"
        '
        'AllRadioButton
        '
        Me.AllRadioButton.AutoSize = True
        Me.AllRadioButton.Checked = True
        Me.AllRadioButton.Location = New System.Drawing.Point(92, 140)
        Me.AllRadioButton.Name = "AllRadioButton"
        Me.AllRadioButton.Size = New System.Drawing.Size(41, 20)
        Me.AllRadioButton.TabIndex = 57
        Me.AllRadioButton.TabStop = True
        Me.AllRadioButton.Text = "All"
        Me.AllRadioButton.UseVisualStyleBackColor = True
        '
        'PreviousQuestionPapersForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(292, 217)
        Me.Controls.Add(Me.AllRadioButton)
        Me.Controls.Add(Me.btnStart)
        Me.Controls.Add(Me.NotRepeatRadioButton)
        Me.Controls.Add(Me.RepeatRadioButton)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ToDateTimePicker)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.FromDateTimePicker)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PreviousQuestionPapersForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Previous Question Papers"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents FromDateTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents ToDateTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents RepeatRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents NotRepeatRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents btnStart As QuestionBank.VistaButton
    Friend WithEvents AllRadioButton As System.Windows.Forms.RadioButton
End Class
