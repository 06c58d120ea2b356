Partial Class frmZoom
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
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
    Friend WithEvents opt100 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents opt200 As System.Windows.Forms.RadioButton
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.opt100 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.opt200 = New System.Windows.Forms.RadioButton
        Me.SuspendLayout()
        '
        'opt100
        '
        Me.opt100.Location = New System.Drawing.Point(24, 40)
        Me.opt100.Name = "opt100"
        Me.opt100.Size = New System.Drawing.Size(72, 16)
        Me.opt100.TabIndex = 0
        Me.opt100.Text = "100%"
        '
        'RadioButton1
        '
        Me.RadioButton1.Location = New System.Drawing.Point(24, 64)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(72, 16)
        Me.RadioButton1.TabIndex = 1
        Me.RadioButton1.Text = "75%"
        '
        'opt200
        '
        Me.opt200.Location = New System.Drawing.Point(24, 16)
        Me.opt200.Name = "opt200"
        Me.opt200.Size = New System.Drawing.Size(72, 16)
        Me.opt200.TabIndex = 2
        Me.opt200.Text = "200%"
        '
        'frmZoom
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(114, 96)
        Me.Controls.Add(Me.opt200)
        Me.Controls.Add(Me.RadioButton1)
        Me.Controls.Add(Me.opt100)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmZoom"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Zoom"
        Me.ResumeLayout(False)

    End Sub

End Class
