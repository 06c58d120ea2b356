Partial Class frmQSelection
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents pnlControls As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents SubjectComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents StandardComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents MediumComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnSearch As VistaButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtNoSection As System.Windows.Forms.TextBox
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    Friend WithEvents btnStart As VistaButton
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button1 As SkinButton
    Friend WithEvents ContextMenu2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuAddGroup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDeleteGroup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExamNameComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents pnlFirst As System.Windows.Forms.Panel
    Friend WithEvents llblChapterSelectAll As System.Windows.Forms.LinkLabel
    Friend WithEvents llblTopicSelectAll As System.Windows.Forms.LinkLabel
    Friend WithEvents pnlSecond As System.Windows.Forms.Panel
    Friend WithEvents lblSecondBack As System.Windows.Forms.LinkLabel
    Friend WithEvents lblFirstNext As System.Windows.Forms.LinkLabel
    Friend WithEvents lblSecondNext As System.Windows.Forms.LinkLabel
    Friend WithEvents SimpleTabControl1 As Boot.UI.SimpleTabControl
    Friend WithEvents SimpleTabPage1 As Boot.UI.SimpleTabPage
    Friend WithEvents SimpleTabPage2 As Boot.UI.SimpleTabPage
    Friend WithEvents SimpleTabPage3 As Boot.UI.SimpleTabPage
    Friend WithEvents RTB_34 As SkinButton
    Friend WithEvents RTB_28 As SkinButton
    Friend WithEvents RTB_21 As SkinButton
    Friend WithEvents RTB_20 As SkinButton
    Friend WithEvents RTB_19 As SkinButton
    Friend WithEvents RTB_18 As SkinButton
    Friend WithEvents RTB_16 As SkinButton
    Friend WithEvents RTB_15 As SkinButton
    Friend WithEvents RTB_13 As SkinButton
    Friend WithEvents RTB_14 As SkinButton
    Friend WithEvents RTB_12 As SkinButton
    Friend WithEvents RTB_11 As SkinButton
    Friend WithEvents RTB_35 As SkinButton
    Friend WithEvents cmbFontSize As System.Windows.Forms.ComboBox
    Friend WithEvents cmbFontName As System.Windows.Forms.ComboBox
    Friend WithEvents RTB_27 As SkinButton
    Friend WithEvents RTB_26 As SkinButton
    Friend WithEvents RTB_24 As SkinButton
    Friend WithEvents RTB_25 As SkinButton
    Friend WithEvents RTB_23 As SkinButton
    Friend WithEvents RTB_22 As SkinButton
    Friend WithEvents RTB_33 As SkinButton
    Friend WithEvents RTB_30 As SkinButton
    Friend WithEvents RTB_31 As SkinButton
    Friend WithEvents RTB_29 As SkinButton
    Friend WithEvents OFD As System.Windows.Forms.OpenFileDialog
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents SFD As System.Windows.Forms.SaveFileDialog
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents tmrImage As System.Windows.Forms.Timer
    Friend WithEvents OFD_Image As System.Windows.Forms.OpenFileDialog
    Friend WithEvents FD As System.Windows.Forms.FontDialog
    Friend WithEvents llblExport As System.Windows.Forms.LinkLabel
    Friend WithEvents pbQuestion As SPB.SmoothProgressBar
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents optManual As Boot.UI.SkinRadioButton
    Friend WithEvents optAuto As Boot.UI.SkinRadioButton
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Menu1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TimeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents QuestionTypeListView As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents ChaptersTreeView As System.Windows.Forms.TreeView
    Friend WithEvents QPriorityListView As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents QPriorityLinkLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents FontSizeComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents FontComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents WithoutAnswersRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents WithAnswersRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents QNoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents PagesPanel As System.Windows.Forms.Panel
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents QuestionsPerPageTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PagesFlowLayoutPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents SectionName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NoQ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Choice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MMarks As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SelQ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MainSection As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Q_Order As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SubHeading As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SecMarks As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BalQuestions As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TopicComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents TotalMarksTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents PreviewButton As VistaButton
    Friend WithEvents SaveButton As VistaButton
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents SaveNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SaveNamesComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents ChapterSelComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents SubjectSelComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents SubjectsListView As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents QPriorityComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents QuestionTypeComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents ExamWiseRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents SectionWiseRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents NoofQuestionsLabel As System.Windows.Forms.Label
    Friend WithEvents StatusProgressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel

    Private m_nFirstCharOnPage As Integer
    Private myY As Long = 0
    Private myRichTextBox As RichTextBoxEx
    Private myQNo As System.Windows.Forms.TextBox
    Private myPath As System.Windows.Forms.TextBox
    Private myCheckBox As System.Windows.Forms.CheckBox
    Private myChapterLabel As System.Windows.Forms.Label
    Private myDataTable As System.Data.DataTable
    Private mySectionDataTable As System.Data.DataTable
    Private myUniqueId As Long = 1
    Private mySelControl As Object
    Private myNextControl As Object
    Private myPresentControl As Object
    Private myPathControl As Object
    Private myDataSet As New System.Data.DataSet
    Private m_Sections As New System.Collections.SortedList
    Private MaxMarks As Double
    Private myQuestions As System.Data.DataTable
    Private m_FilesLength As Long
    Private m_Each_Q_Length As Long
    Private m_FileCount As Short
    Private m_QuestionOrder As New System.Collections.SortedList
    Private m_QHeadings As New System.Collections.SortedList
End Class
