<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQSelGroups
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

    Friend WithEvents txtSectionName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtNoSection As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents RTB_10 As VistaButton
    Friend WithEvents RTB_9 As VistaButton

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmQSelGroups))
        Me.txtSectionName = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtNoSection = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.RTB_10 = New VistaButton(Me.components)
        Me.RTB_9 = New VistaButton(Me.components)
        Me.SuspendLayout()
        '
        'txtSectionName
        '
        Me.txtSectionName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSectionName.Enabled = False
        Me.txtSectionName.Location = New System.Drawing.Point(123, 18)
        Me.txtSectionName.Name = "txtSectionName"
        Me.txtSectionName.Size = New System.Drawing.Size(136, 20)
        Me.txtSectionName.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Gray
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label1.Location = New System.Drawing.Point(20, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(103, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Name of Section"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNoSection
        '
        Me.txtNoSection.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNoSection.Location = New System.Drawing.Point(123, 50)
        Me.txtNoSection.MaxLength = 2
        Me.txtNoSection.Name = "txtNoSection"
        Me.txtNoSection.Size = New System.Drawing.Size(48, 20)
        Me.txtNoSection.TabIndex = 3
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Gray
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label10.Location = New System.Drawing.Point(20, 50)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(103, 20)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "No of Groups"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Location = New System.Drawing.Point(20, 82)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(240, 112)
        Me.Panel1.TabIndex = 4
        '
        'RTB_10
        '
        Me.RTB_10.FlatAppearance.BorderSize = 0
        Me.RTB_10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RTB_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTB_10.ForeColor = System.Drawing.Color.Black
        Me.RTB_10.Image = CType(resources.GetObject("RTB_10.Image"), System.Drawing.Image)
        Me.RTB_10.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.RTB_10.Location = New System.Drawing.Point(187, 202)
        Me.RTB_10.Name = "RTB_10"
        Me.RTB_10.Size = New System.Drawing.Size(65, 23)
        Me.RTB_10.TabIndex = 6
        Me.RTB_10.Text = "Cancel"
        Me.RTB_10.DialogResult = System.Windows.Forms.DialogResult.Cancel
        '
        'RTB_9
        '
        Me.RTB_9.FlatAppearance.BorderSize = 0
        Me.RTB_9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RTB_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTB_9.ForeColor = System.Drawing.Color.Black
        Me.RTB_9.Image = CType(resources.GetObject("RTB_9.Image"), System.Drawing.Image)
        Me.RTB_9.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.RTB_9.Location = New System.Drawing.Point(118, 202)
        Me.RTB_9.Name = "RTB_9"
        Me.RTB_9.Size = New System.Drawing.Size(63, 23)
        Me.RTB_9.TabIndex = 5
        Me.RTB_9.Text = "OK"
        '
        'frmQSelGroups
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(275, 243)
        Me.Controls.Add(Me.RTB_10)
        Me.Controls.Add(Me.RTB_9)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txtNoSection)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtSectionName)
        Me.Controls.Add(Me.Label1)
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(23, Byte), Integer))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmQSelGroups"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Question Groups"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
