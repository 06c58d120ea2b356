<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class QTypeAutoForm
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
        Me.QTypeListView = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btnStart = New QuestionBank.VistaButton(Me.components)
        Me.SelectAllLinkLabel = New System.Windows.Forms.LinkLabel()
        Me.SuspendLayout()
        '
        'QTypeListView
        '
        Me.QTypeListView.CheckBoxes = True
        Me.QTypeListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.QTypeListView.Location = New System.Drawing.Point(13, 27)
        Me.QTypeListView.Name = "QTypeListView"
        Me.QTypeListView.Size = New System.Drawing.Size(267, 190)
        Me.QTypeListView.TabIndex = 0
        Me.QTypeListView.UseCompatibleStateImageBehavior = False
        Me.QTypeListView.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Q.Type"
        Me.ColumnHeader1.Width = 240
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Id"
        Me.ColumnHeader2.Width = 0
        '
        'btnStart
        '
        Me.btnStart.FlatAppearance.BorderSize = 0
        Me.btnStart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStart.ForeColor = System.Drawing.Color.Black
        Me.btnStart.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnStart.Location = New System.Drawing.Point(13, 223)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(66, 23)
        Me.btnStart.TabIndex = 55
        Me.btnStart.Text = "OK"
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
        'QTypeAutoForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(292, 258)
        Me.Controls.Add(Me.SelectAllLinkLabel)
        Me.Controls.Add(Me.btnStart)
        Me.Controls.Add(Me.QTypeListView)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "QTypeAutoForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "QType Auto"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents QTypeListView As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnStart As QuestionBank.VistaButton
    Friend WithEvents SelectAllLinkLabel As System.Windows.Forms.LinkLabel
End Class
