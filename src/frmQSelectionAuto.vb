' Holds the instance state and control declarations of a Windows Forms dialog: two DataTables, a
' DataSet, three SortedLists, counters and length totals, plus the designer-declared controls. The
' constructor must call InitializeComponent before anything touches the WithEvents fields, because
' they stay Nothing until then. Dispose releases the designer's component container before the
' base form cleans up. All fields are instance members, so every event handler on the same form
' reads and changes the same values.
Imports System.Drawing.Imaging
Imports Gios.Word
Imports Microsoft.Office.Interop

Partial Public Class frmQSelectionAuto
    Inherits System.Windows.Forms.Form

#Region "Global Variables For Print"

    ''' <summary>
    ''' Kept at form level rather than inside a method, so its character offset survives from one
    ''' call to the next; it starts at zero for each new form.
    ''' </summary>
    Dim m_nFirstCharOnPage As Integer

#End Region

#Region "Variables"

    ''' <summary>
    ''' A 64-bit value set explicitly to zero, which is also the default for Long.
    ''' </summary>
    Dim myY As Long = 0
    Dim myRichTextBox As RichTextBoxEx
    Dim myQNo, myPath As TextBox
    Dim myCheckBox As CheckBox
    Dim myChapterLabel As Label
    Dim myDataTable As DataTable ' Global Datatable for Grid and No_Section Updating for For Choice Into Many Sections Both
    Dim mySectionDataTable As DataTable 'This table holds ExamWise Section Name
    ''' <summary>
    ''' Starts at 1 rather than 0, so the first name built from it ends in 1 unless something
    ''' changes the counter first.
    ''' </summary>
    Dim myUniqueId As Long = 1 'This Number is for picturebox Control Name Unique
    ''' <summary>
    ''' Typed as Object, so member calls on these four fields are resolved only at run time, and a
    ''' wrong member name fails only when that line runs.
    ''' </summary>
    Dim mySelControl, myNextControl, myPresentControl, myPathControl As Object
    ''' <summary>
    ''' Created with the form, unlike myDataTable and mySectionDataTable, which stay Nothing until
    ''' code assigns them; use those two only after they are set.
    ''' </summary>
    Dim myDataSet As New DataSet

#End Region

    ''' <summary>
    ''' A non-generic SortedList keeps entries ordered by key, so all keys must be mutually
    ''' comparable. Calling Add with a key already present throws ArgumentException.
    ''' </summary>
    Dim m_Sections As New SortedList
    ''' <summary>
    ''' A Double starting at 0, so fractional mark values can be held without rounding.
    ''' </summary>
    Dim MaxMarks As Double
    ''' <summary>
    ''' Both totals start at 0. Long gives room for large byte counts.
    ''' </summary>
    Dim m_FilesLength, m_Each_Q_Length As Long
    ''' <summary>
    ''' Short tops out at 32767. Because Visual Basic checks integer overflow by default, going past
    ''' that raises OverflowException rather than wrapping.
    ''' </summary>
    Dim m_FileCount As Short
    ''' <summary>
    ''' Enumerating this list yields entries in key order, not in the order they were added.
    ''' </summary>
    Dim m_QuestionOrder As New SortedList 'This List to add KEY values for Each section
    Dim m_QHeadings As New SortedList 'This List is for Question Headings for Each Sections


#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' InitializeComponent builds the controls and hooks up their WithEvents handlers, so any setup
    ''' that uses those controls belongs after this call.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only on an explicit Dispose call. Managed components are released only
        ' then, not during finalization.
        If disposing Then
            ' components can be Nothing when the designer created no components needing a
            ' container, so it is checked before use.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs whatever the value of disposing, so the base form always releases its own handle
        ' and child controls.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents pnlControls As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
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
    ''' <summary>
    ''' The older DataGrid control is declared alongside DataGridView1, so the form holds one grid
    ''' of each kind.
    ''' </summary>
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
    Friend WithEvents pnlSecond As System.Windows.Forms.Panel
    Friend WithEvents lblSecondBack As System.Windows.Forms.LinkLabel
    Friend WithEvents lblFirstNext As System.Windows.Forms.LinkLabel
    Friend WithEvents lblSecondNext As System.Windows.Forms.LinkLabel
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
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Menu1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TimeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents SectionName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NoQ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Choice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MMarks As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SelQ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MainSection As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Q_Order As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SubHeading As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SecMarks As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Each button column here (QPriority, Chapters, QTypes and Mode) has a text column declared
    ''' with the same name plus "Value".
    ''' </summary>
    Friend WithEvents QPriority As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents Chapters As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents QTypes As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents QPriorityValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ChaptersValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QTypesValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Mode As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents ModeValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FontComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents FontSizeComboBox As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' These two radio buttons are paired by their names for a with-answers or without-answers
    ''' choice; they exclude each other only if they sit in the same container.
    ''' </summary>
    Friend WithEvents WithoutAnswersRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents WithAnswersRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents QNoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents TotalMarksTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents SubjectListView As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ExamWiseRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents SectionWiseRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents SaveNamesComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents StatusProgressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
#End Region

End Class
