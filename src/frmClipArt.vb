' Loads every file in the application's ClipArt folder as a bitmap and shows the results in a
' five-column image panel. When the panel raises a selection, the chosen bitmap goes on the
' clipboard and is pasted into myRTF, which must be assigned before a selection.
Imports System.IO

Partial Public Class frmClipArt

#Region "Variables"

    Dim files As New ArrayList
    Dim images As New ArrayList

    Friend myRTF As RichTextBoxEx

#End Region

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region "Form Events"
    Private Sub frmClipArt_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim intRow As Integer

        For Each myFile As String In Directory.GetFiles(Path.Combine(System.Windows.Forms.Application.StartupPath, "ClipArt"))
            files.Add(myFile)
        Next

        pnlImages.Columns = 5
        ' VB "/" yields a Double that rounds on assignment, so 12 files give 2 rows and 13 give 3.
        intRow = files.Count / pnlImages.Columns

        LoadImages()
        pnlImages.Rows = intRow
        pnlImages.Redraw(images)
        pnlImages.Refresh()

    End Sub

    Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
        ' The window has no frame or close box, so Escape closes it.
        If keyData = Keys.Escape Then Me.Close() : Return True
        Return MyBase.ProcessDialogKey(keyData)
    End Function
#End Region

#Region "Functions"
    Private Sub LoadImages()
        For Each strFile As String In files
            Try
                ' Files that cannot be read as images are silently skipped, so images can hold
                ' fewer entries than files.
                Dim bmImage As New Bitmap(strFile)
                ' Copying before disposing releases the file handle GDI+ keeps open on bitmaps
                ' loaded from disk.
                Dim myIMG As New Bitmap(bmImage, bmImage.Width, bmImage.Height)
                bmImage.Dispose()
                images.Add(myIMG)
            Catch ex As Exception
            End Try
        Next
    End Sub

#End Region

#Region "pnlImages Events"
    Private Sub pnlImages_ImageSelect(ByVal Image As System.Drawing.Bitmap) Handles pnlImages.ImageSelect
        'copy image to clipboard, then paste to doc
        Clipboard.SetDataObject(Image)
        Dim imgFormat As DataFormats.Format = DataFormats.GetFormat(DataFormats.Bitmap)
        myRTF.Paste()

    End Sub

    Private Sub pnlImages_EditingStart() Handles pnlImages.EditingStart
        If m_ImageSel Then
            Clipboard.SetDataObject(m_SavedImage)
            Dim imgFormat As DataFormats.Format = DataFormats.GetFormat(DataFormats.Bitmap)
            myRTF.Paste()
        End If

    End Sub
#End Region


End Class
