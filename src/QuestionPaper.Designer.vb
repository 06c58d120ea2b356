Partial Public Class QuestionPaper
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
    Friend WithEvents richTextBoxEx1 As QuestionBank.RichTextBoxEx
    Friend WithEvents MenuFile As System.Windows.Forms.MenuItem
    Friend WithEvents MenuFormat As System.Windows.Forms.MenuItem
    Friend WithEvents MenuFilePageSetup As System.Windows.Forms.MenuItem
    Friend WithEvents MenuFilePrintPreview As System.Windows.Forms.MenuItem
    Friend WithEvents MenuFilePrint As System.Windows.Forms.MenuItem
    Friend WithEvents MenuFormatBold As System.Windows.Forms.MenuItem
    Friend WithEvents MenuFormatItalic As System.Windows.Forms.MenuItem
    Friend WithEvents MenuFormatUnderlined As System.Windows.Forms.MenuItem
    Friend WithEvents MenuFontSize As System.Windows.Forms.MenuItem
    Friend WithEvents MenuFont As System.Windows.Forms.MenuItem
    Friend WithEvents MenuFontSize8 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuFontSize10 As System.Windows.Forms.MenuItem
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuFontSize12 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuFontSize18 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuFontSize24 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuFontArial As System.Windows.Forms.MenuItem
    Friend WithEvents MenuFontCourier As System.Windows.Forms.MenuItem
    Friend WithEvents MenuFontTimes As System.Windows.Forms.MenuItem
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents mnuNew As System.Windows.Forms.MenuItem
    Friend WithEvents mnuOpen As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSave As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuUndo As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRedo As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCut As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCopy As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPaste As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSelectAll As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFind As System.Windows.Forms.MenuItem
    Friend WithEvents mnuReplace As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuZoom As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFont As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuBullets As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAlignment As System.Windows.Forms.MenuItem
    Friend WithEvents mnuLeft As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRight As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCenter As System.Windows.Forms.MenuItem
    Friend WithEvents mnuChangeCase As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem12 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem13 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem14 As System.Windows.Forms.MenuItem
    Friend WithEvents OFD As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SFD As System.Windows.Forms.SaveFileDialog
    Friend WithEvents MenuItem15 As System.Windows.Forms.MenuItem
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents OFD_Image As System.Windows.Forms.OpenFileDialog
    Friend WithEvents MenuItem16 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem17 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem18 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem19 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem20 As System.Windows.Forms.MenuItem
    Friend WithEvents FD As System.Windows.Forms.FontDialog
    Friend WithEvents MenuItem21 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem22 As System.Windows.Forms.MenuItem
    Friend WithEvents StatusBarPanel1 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanel2 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanel3 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanel4 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents SB1 As System.Windows.Forms.StatusBar
    Friend WithEvents EP1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents MenuItem23 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem24 As System.Windows.Forms.MenuItem

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(QuestionPaper))
        Me.richTextBoxEx1 = New RichTextBoxEx
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuFile = New System.Windows.Forms.MenuItem
        Me.mnuNew = New System.Windows.Forms.MenuItem
        Me.mnuOpen = New System.Windows.Forms.MenuItem
        Me.mnuSave = New System.Windows.Forms.MenuItem
        Me.MenuFilePageSetup = New System.Windows.Forms.MenuItem
        Me.MenuFilePrintPreview = New System.Windows.Forms.MenuItem
        Me.MenuFilePrint = New System.Windows.Forms.MenuItem
        Me.mnuExit = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.mnuUndo = New System.Windows.Forms.MenuItem
        Me.mnuRedo = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.mnuCut = New System.Windows.Forms.MenuItem
        Me.mnuCopy = New System.Windows.Forms.MenuItem
        Me.mnuPaste = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.mnuSelectAll = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.mnuFind = New System.Windows.Forms.MenuItem
        Me.mnuReplace = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.mnuZoom = New System.Windows.Forms.MenuItem
        Me.MenuItem15 = New System.Windows.Forms.MenuItem
        Me.MenuItem16 = New System.Windows.Forms.MenuItem
        Me.MenuItem17 = New System.Windows.Forms.MenuItem
        Me.MenuItem18 = New System.Windows.Forms.MenuItem
        Me.MenuItem20 = New System.Windows.Forms.MenuItem
        Me.MenuItem19 = New System.Windows.Forms.MenuItem
        Me.MenuFormat = New System.Windows.Forms.MenuItem
        Me.mnuFont = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.mnuBullets = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.MenuItem9 = New System.Windows.Forms.MenuItem
        Me.mnuAlignment = New System.Windows.Forms.MenuItem
        Me.mnuLeft = New System.Windows.Forms.MenuItem
        Me.mnuRight = New System.Windows.Forms.MenuItem
        Me.mnuCenter = New System.Windows.Forms.MenuItem
        Me.mnuChangeCase = New System.Windows.Forms.MenuItem
        Me.MenuFormatBold = New System.Windows.Forms.MenuItem
        Me.MenuFormatItalic = New System.Windows.Forms.MenuItem
        Me.MenuFormatUnderlined = New System.Windows.Forms.MenuItem
        Me.MenuFontSize = New System.Windows.Forms.MenuItem
        Me.MenuFontSize8 = New System.Windows.Forms.MenuItem
        Me.MenuFontSize10 = New System.Windows.Forms.MenuItem
        Me.MenuFontSize12 = New System.Windows.Forms.MenuItem
        Me.MenuFontSize18 = New System.Windows.Forms.MenuItem
        Me.MenuFontSize24 = New System.Windows.Forms.MenuItem
        Me.MenuFont = New System.Windows.Forms.MenuItem
        Me.MenuFontArial = New System.Windows.Forms.MenuItem
        Me.MenuFontCourier = New System.Windows.Forms.MenuItem
        Me.MenuFontTimes = New System.Windows.Forms.MenuItem
        Me.MenuItem22 = New System.Windows.Forms.MenuItem
        Me.MenuItem23 = New System.Windows.Forms.MenuItem
        Me.MenuItem24 = New System.Windows.Forms.MenuItem
        Me.MenuItem21 = New System.Windows.Forms.MenuItem
        Me.MenuItem10 = New System.Windows.Forms.MenuItem
        Me.MenuItem12 = New System.Windows.Forms.MenuItem
        Me.MenuItem11 = New System.Windows.Forms.MenuItem
        Me.MenuItem13 = New System.Windows.Forms.MenuItem
        Me.MenuItem14 = New System.Windows.Forms.MenuItem
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.OFD = New System.Windows.Forms.OpenFileDialog
        Me.SFD = New System.Windows.Forms.SaveFileDialog
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.OFD_Image = New System.Windows.Forms.OpenFileDialog
        Me.FD = New System.Windows.Forms.FontDialog
        Me.SB1 = New System.Windows.Forms.StatusBar
        Me.StatusBarPanel1 = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanel2 = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanel3 = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanel4 = New System.Windows.Forms.StatusBarPanel
        Me.EP1 = New System.Windows.Forms.ErrorProvider
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'richTextBoxEx1
        '
        Me.richTextBoxEx1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.richTextBoxEx1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.richTextBoxEx1.Location = New System.Drawing.Point(0, 1)
        Me.richTextBoxEx1.Name = "richTextBoxEx1"
        Me.richTextBoxEx1.Size = New System.Drawing.Size(792, 519)
        Me.richTextBoxEx1.TabIndex = 0
        Me.richTextBoxEx1.Text = ""
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuFile, Me.MenuItem1, Me.MenuItem5, Me.MenuItem16, Me.MenuFormat, Me.MenuItem21, Me.MenuItem10, Me.MenuItem13})
        '
        'MenuFile
        '
        Me.MenuFile.Index = 0
        Me.MenuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuNew, Me.mnuOpen, Me.mnuSave, Me.MenuFilePageSetup, Me.MenuFilePrintPreview, Me.MenuFilePrint, Me.mnuExit})
        Me.MenuFile.Text = "&File"
        '
        'mnuNew
        '
        Me.mnuNew.Index = 0
        Me.mnuNew.Text = "&New..."
        '
        'mnuOpen
        '
        Me.mnuOpen.Index = 1
        Me.mnuOpen.Text = "&Open..."
        '
        'mnuSave
        '
        Me.mnuSave.Index = 2
        Me.mnuSave.Text = "&Save"
        '
        'MenuFilePageSetup
        '
        Me.MenuFilePageSetup.Index = 3
        Me.MenuFilePageSetup.Text = "Page &Setup..."
        '
        'MenuFilePrintPreview
        '
        Me.MenuFilePrintPreview.Index = 4
        Me.MenuFilePrintPreview.Text = "Print Pre&view..."
        '
        'MenuFilePrint
        '
        Me.MenuFilePrint.Index = 5
        Me.MenuFilePrint.Text = "&Print..."
        '
        'mnuExit
        '
        Me.mnuExit.Index = 6
        Me.mnuExit.Text = "E&xit"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 1
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuUndo, Me.mnuRedo, Me.MenuItem4, Me.mnuCut, Me.mnuCopy, Me.mnuPaste, Me.MenuItem2, Me.mnuSelectAll, Me.MenuItem3, Me.mnuFind, Me.mnuReplace})
        Me.MenuItem1.Text = "&Edit"
        '
        'mnuUndo
        '
        Me.mnuUndo.Index = 0
        Me.mnuUndo.Shortcut = System.Windows.Forms.Shortcut.CtrlZ
        Me.mnuUndo.Text = "&Undo"
        '
        'mnuRedo
        '
        Me.mnuRedo.Index = 1
        Me.mnuRedo.Shortcut = System.Windows.Forms.Shortcut.CtrlY
        Me.mnuRedo.Text = "&Redo"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 2
        Me.MenuItem4.Text = "-"
        '
        'mnuCut
        '
        Me.mnuCut.Index = 3
        Me.mnuCut.Shortcut = System.Windows.Forms.Shortcut.CtrlX
        Me.mnuCut.Text = "Cu&t"
        '
        'mnuCopy
        '
        Me.mnuCopy.Index = 4
        Me.mnuCopy.Shortcut = System.Windows.Forms.Shortcut.CtrlC
        Me.mnuCopy.Text = "&Copy"
        '
        'mnuPaste
        '
        Me.mnuPaste.Index = 5
        Me.mnuPaste.Shortcut = System.Windows.Forms.Shortcut.CtrlV
        Me.mnuPaste.Text = "&Paste"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 6
        Me.MenuItem2.Text = "-"
        '
        'mnuSelectAll
        '
        Me.mnuSelectAll.Index = 7
        Me.mnuSelectAll.Shortcut = System.Windows.Forms.Shortcut.CtrlA
        Me.mnuSelectAll.Text = "Select A&ll"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 8
        Me.MenuItem3.Text = "-"
        '
        'mnuFind
        '
        Me.mnuFind.Index = 9
        Me.mnuFind.Shortcut = System.Windows.Forms.Shortcut.CtrlF
        Me.mnuFind.Text = "&Find"
        '
        'mnuReplace
        '
        Me.mnuReplace.Index = 10
        Me.mnuReplace.Shortcut = System.Windows.Forms.Shortcut.CtrlH
        Me.mnuReplace.Text = "R&eplace"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 2
        Me.MenuItem5.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuZoom, Me.MenuItem15})
        Me.MenuItem5.Text = "&View"
        '
        'mnuZoom
        '
        Me.mnuZoom.Index = 0
        Me.mnuZoom.Text = "&Zoom..."
        '
        'MenuItem15
        '
        Me.MenuItem15.Index = 1
        Me.MenuItem15.Shortcut = System.Windows.Forms.Shortcut.F1
        Me.MenuItem15.Text = "Equation Editor..."
        '
        'MenuItem16
        '
        Me.MenuItem16.Index = 3
        Me.MenuItem16.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem17, Me.MenuItem18})
        Me.MenuItem16.Text = "&Insert"
        '
        'MenuItem17
        '
        Me.MenuItem17.Index = 0
        Me.MenuItem17.Text = "&Symbol..."
        '
        'MenuItem18
        '
        Me.MenuItem18.Index = 1
        Me.MenuItem18.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem20, Me.MenuItem19})
        Me.MenuItem18.Text = "&Picture"
        '
        'MenuItem20
        '
        Me.MenuItem20.Index = 0
        Me.MenuItem20.Text = "&Clip Art..."
        '
        'MenuItem19
        '
        Me.MenuItem19.Index = 1
        Me.MenuItem19.Text = "&From File..."
        '
        'MenuFormat
        '
        Me.MenuFormat.Index = 4
        Me.MenuFormat.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFont, Me.MenuItem6, Me.mnuBullets, Me.MenuItem7, Me.mnuAlignment, Me.mnuChangeCase, Me.MenuFormatBold, Me.MenuFormatItalic, Me.MenuFormatUnderlined, Me.MenuFontSize, Me.MenuFont, Me.MenuItem22, Me.MenuItem23, Me.MenuItem24})
        Me.MenuFormat.Text = "F&ormat"
        '
        'mnuFont
        '
        Me.mnuFont.Index = 0
        Me.mnuFont.Shortcut = System.Windows.Forms.Shortcut.CtrlD
        Me.mnuFont.Text = "&Font..."
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 1
        Me.MenuItem6.Text = "&Paragraph..."
        '
        'mnuBullets
        '
        Me.mnuBullets.Index = 2
        Me.mnuBullets.Text = "&Bullets"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 3
        Me.MenuItem7.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem8, Me.MenuItem9})
        Me.MenuItem7.Text = "BackGround"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 0
        Me.MenuItem8.Text = "Color"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 1
        Me.MenuItem9.Text = "Theme"
        '
        'mnuAlignment
        '
        Me.mnuAlignment.Index = 4
        Me.mnuAlignment.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuLeft, Me.mnuRight, Me.mnuCenter})
        Me.mnuAlignment.Text = "&Alignment"
        '
        'mnuLeft
        '
        Me.mnuLeft.Index = 0
        Me.mnuLeft.Shortcut = System.Windows.Forms.Shortcut.CtrlL
        Me.mnuLeft.Text = "&Left"
        '
        'mnuRight
        '
        Me.mnuRight.Index = 1
        Me.mnuRight.Shortcut = System.Windows.Forms.Shortcut.CtrlR
        Me.mnuRight.Text = "&Right"
        '
        'mnuCenter
        '
        Me.mnuCenter.Index = 2
        Me.mnuCenter.Shortcut = System.Windows.Forms.Shortcut.CtrlE
        Me.mnuCenter.Text = "C&enter"
        '
        'mnuChangeCase
        '
        Me.mnuChangeCase.Index = 5
        Me.mnuChangeCase.Text = "&Change Case"
        '
        'MenuFormatBold
        '
        Me.MenuFormatBold.Index = 6
        Me.MenuFormatBold.Text = "&Bold"
        '
        'MenuFormatItalic
        '
        Me.MenuFormatItalic.Index = 7
        Me.MenuFormatItalic.Text = "&Italic"
        '
        'MenuFormatUnderlined
        '
        Me.MenuFormatUnderlined.Index = 8
        Me.MenuFormatUnderlined.Text = "&Underlined"
        '
        'MenuFontSize
        '
        Me.MenuFontSize.Index = 9
        Me.MenuFontSize.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuFontSize8, Me.MenuFontSize10, Me.MenuFontSize12, Me.MenuFontSize18, Me.MenuFontSize24})
        Me.MenuFontSize.Text = "Font &Size"
        '
        'MenuFontSize8
        '
        Me.MenuFontSize8.Index = 0
        Me.MenuFontSize8.Text = "8"
        '
        'MenuFontSize10
        '
        Me.MenuFontSize10.Index = 1
        Me.MenuFontSize10.Text = "10"
        '
        'MenuFontSize12
        '
        Me.MenuFontSize12.Index = 2
        Me.MenuFontSize12.Text = "12"
        '
        'MenuFontSize18
        '
        Me.MenuFontSize18.Index = 3
        Me.MenuFontSize18.Text = "18"
        '
        'MenuFontSize24
        '
        Me.MenuFontSize24.Index = 4
        Me.MenuFontSize24.Text = "24"
        '
        'MenuFont
        '
        Me.MenuFont.Index = 10
        Me.MenuFont.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuFontArial, Me.MenuFontCourier, Me.MenuFontTimes})
        Me.MenuFont.Text = "&Font"
        '
        'MenuFontArial
        '
        Me.MenuFontArial.Index = 0
        Me.MenuFontArial.Text = "Arial"
        '
        'MenuFontCourier
        '
        Me.MenuFontCourier.Index = 1
        Me.MenuFontCourier.Text = "Courier"
        '
        'MenuFontTimes
        '
        Me.MenuFontTimes.Index = 2
        Me.MenuFontTimes.Text = "Times New Roman"
        '
        'MenuItem22
        '
        Me.MenuItem22.Index = 11
        Me.MenuItem22.Text = "Click"
        '
        'MenuItem23
        '
        Me.MenuItem23.Index = 12
        Me.MenuItem23.Text = "Next"
        '
        'MenuItem24
        '
        Me.MenuItem24.Index = 13
        Me.MenuItem24.Text = "Width"
        '
        'MenuItem21
        '
        Me.MenuItem21.Index = 5
        Me.MenuItem21.Text = "Math Type"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 6
        Me.MenuItem10.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem12, Me.MenuItem11})
        Me.MenuItem10.Text = "&Tools"
        '
        'MenuItem12
        '
        Me.MenuItem12.Index = 0
        Me.MenuItem12.Text = "&Word Count..."
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 1
        Me.MenuItem11.Text = "&Options..."
        '
        'MenuItem13
        '
        Me.MenuItem13.Index = 7
        Me.MenuItem13.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem14})
        Me.MenuItem13.Text = "Help"
        '
        'MenuItem14
        '
        Me.MenuItem14.Index = 0
        Me.MenuItem14.Text = "About QB"
        '
        'PageSetupDialog1
        '
        Me.PageSetupDialog1.Document = Me.PrintDocument1
        Me.PageSetupDialog1.MinMargins = New System.Drawing.Printing.Margins(1, 1, 1, 1)
        '
        'PrintDialog1
        '
        Me.PrintDialog1.Document = Me.PrintDocument1
        '
        'OFD
        '
        Me.OFD.Filter = "RichText Files|*.rtf"
        '
        'SFD
        '
        Me.SFD.Filter = "RichText Files|*.rtf"
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Document = Me.PrintDocument1
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Location = New System.Drawing.Point(17, 54)
        Me.PrintPreviewDialog1.MinimumSize = New System.Drawing.Size(375, 250)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.TransparencyKey = System.Drawing.Color.Empty
        Me.PrintPreviewDialog1.Visible = False
        '
        'OFD_Image
        '
        Me.OFD_Image.Filter = "Bitmap Files|*.bmp|Jpg Files|*.jpg|Gif Files|*.gif|All Image Files|*.bmp; *.jpg; *" & _
        ".gif"
        '
        'SB1
        '
        Me.SB1.Location = New System.Drawing.Point(0, 521)
        Me.SB1.Name = "SB1"
        Me.SB1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel1, Me.StatusBarPanel2, Me.StatusBarPanel3, Me.StatusBarPanel4})
        Me.SB1.ShowPanels = True
        Me.SB1.Size = New System.Drawing.Size(792, 24)
        Me.SB1.TabIndex = 17
        '
        'StatusBarPanel1
        '
        Me.StatusBarPanel1.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.StatusBarPanel1.Width = 476
        '
        'EP1
        '
        Me.EP1.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.AlwaysBlink
        Me.EP1.ContainerControl = Me
        '
        'QuestionPaper
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.SlateGray
        Me.ClientSize = New System.Drawing.Size(792, 545)
        Me.Controls.Add(Me.SB1)
        Me.Controls.Add(Me.richTextBoxEx1)
        Me.Menu = Me.MainMenu1
        Me.Name = "QuestionPaper"
        Me.ShowInTaskbar = False
        Me.Text = "RenleLia Question Bank Editor"
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
