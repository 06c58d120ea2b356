Imports SPB.Utils.Classes

Partial Class frmClipArt
    Inherits SkinForm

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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmClipArt))
        Me.pnlImages = New QuestionBank.Viewer(Me.components)
        Me.tmrImage = New System.Windows.Forms.Timer(Me.components)
        Me.lbl_Title = New QuestionBank.RenleLiaScreenTitle(Me.components)
        Me.SuspendLayout()
        '
        'pnlImages
        '
        Me.pnlImages.AutoScroll = True
        Me.pnlImages.BackColor = System.Drawing.Color.White
        Me.pnlImages.Columns = 4
        Me.pnlImages.HorizontalSpacing = 10
        Me.pnlImages.ImageHeight = 75
        Me.pnlImages.ImageWidth = 75
        Me.pnlImages.Location = New System.Drawing.Point(16, 40)
        Me.pnlImages.MouseDownPen = System.Drawing.Color.SteelBlue
        Me.pnlImages.MouseEnterPen = System.Drawing.Color.Red
        Me.pnlImages.Name = "pnlImages"
        Me.pnlImages.Pen = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pnlImages.Rows = 0
        Me.pnlImages.Size = New System.Drawing.Size(552, 424)
        Me.pnlImages.TabIndex = 0
        Me.pnlImages.VerticalSpacing = 10
        '
        'tmrImage
        '
        Me.tmrImage.Interval = 500
        '
        'lbl_Title
        '
        Me.lbl_Title.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Title.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Title.ForeColor = System.Drawing.Color.Black
        Me.lbl_Title.Location = New System.Drawing.Point(32, 0)
        Me.lbl_Title.Name = "lbl_Title"
        Me.lbl_Title.Size = New System.Drawing.Size(512, 32)
        Me.lbl_Title.TabIndex = 1
        Me.lbl_Title.Text = "Clip Art"
        Me.lbl_Title.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmClipArt
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(584, 478)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlImages)
        Me.Controls.Add(Me.lbl_Title)
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(23, Byte), Integer))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmClipArt"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlImages As Viewer
    Friend WithEvents tmrImage As System.Windows.Forms.Timer
    Friend WithEvents lbl_Title As RenleLiaScreenTitle

End Class
