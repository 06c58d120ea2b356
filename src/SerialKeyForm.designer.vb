<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SerialKeyForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SerialKeyForm))
        Me.Label2 = New System.Windows.Forms.Label
        Me.CDNoTextBox = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.ProductKeyTextBox = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.SerialKeyTextBox = New System.Windows.Forms.TextBox
        Me.RTB_10 = New VistaButton(Me.components)
        Me.RTB_9 = New VistaButton(Me.components)
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(26, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "CD No:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CDNoTextBox
        '
        Me.CDNoTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CDNoTextBox.Location = New System.Drawing.Point(127, 21)
        Me.CDNoTextBox.Name = "CDNoTextBox"
        Me.CDNoTextBox.Size = New System.Drawing.Size(167, 22)
        Me.CDNoTextBox.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(26, 59)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 16)
        Me.Label1.TabIndex = 55
        Me.Label1.Text = "Product Key:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ProductKeyTextBox
        '
        Me.ProductKeyTextBox.BackColor = System.Drawing.Color.Gainsboro
        Me.ProductKeyTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProductKeyTextBox.Location = New System.Drawing.Point(127, 56)
        Me.ProductKeyTextBox.Name = "ProductKeyTextBox"
        Me.ProductKeyTextBox.ReadOnly = True
        Me.ProductKeyTextBox.Size = New System.Drawing.Size(167, 22)
        Me.ProductKeyTextBox.TabIndex = 56
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(26, 98)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(83, 16)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Serial Key:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SerialKeyTextBox
        '
        Me.SerialKeyTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SerialKeyTextBox.Location = New System.Drawing.Point(127, 95)
        Me.SerialKeyTextBox.Name = "SerialKeyTextBox"
        Me.SerialKeyTextBox.Size = New System.Drawing.Size(167, 22)
        Me.SerialKeyTextBox.TabIndex = 4
        '
        'RTB_10
        '
        Me.RTB_10.BackColor = System.Drawing.Color.Transparent
        Me.RTB_10.FlatAppearance.BorderSize = 0
        Me.RTB_10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RTB_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTB_10.ForeColor = System.Drawing.Color.Black
        Me.RTB_10.Image = CType(resources.GetObject("RTB_10.Image"), System.Drawing.Image)
        Me.RTB_10.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.RTB_10.Location = New System.Drawing.Point(194, 134)
        Me.RTB_10.Name = "RTB_10"
        Me.RTB_10.Size = New System.Drawing.Size(61, 23)
        Me.RTB_10.TabIndex = 7
        Me.RTB_10.Text = "Skip"
        Me.RTB_10.UseVisualStyleBackColor = False
        '
        'RTB_9
        '
        Me.RTB_9.BackColor = System.Drawing.Color.Transparent
        Me.RTB_9.FlatAppearance.BorderSize = 0
        Me.RTB_9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RTB_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTB_9.ForeColor = System.Drawing.Color.Black
        Me.RTB_9.Image = CType(resources.GetObject("RTB_9.Image"), System.Drawing.Image)
        Me.RTB_9.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.RTB_9.Location = New System.Drawing.Point(127, 134)
        Me.RTB_9.Name = "RTB_9"
        Me.RTB_9.Size = New System.Drawing.Size(61, 23)
        Me.RTB_9.TabIndex = 6
        Me.RTB_9.Text = "OK"
        Me.RTB_9.UseVisualStyleBackColor = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.Location = New System.Drawing.Point(299, 98)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(51, 16)
        Me.LinkLabel1.TabIndex = 5
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Internet"
        '
        'SerialKeyForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(371, 183)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.RTB_10)
        Me.Controls.Add(Me.RTB_9)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.SerialKeyTextBox)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ProductKeyTextBox)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.CDNoTextBox)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SerialKeyForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "QUICK SETTER"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CDNoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ProductKeyTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents SerialKeyTextBox As System.Windows.Forms.TextBox
    Friend WithEvents RTB_10 As VistaButton
    Friend WithEvents RTB_9 As VistaButton
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
End Class
