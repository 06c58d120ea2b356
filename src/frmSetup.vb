' Declares the shared state and the control references for a Windows Forms setup window made of
' several tab pages. The constructor builds the base form first and then calls
' InitializeComponent, which by the designer pattern creates and arranges the controls held in the
' WithEvents fields. WithEvents lets handlers in the class bind to those controls with Handles
' clauses. The DataSet, DataTable, tree-node and id fields belong to the form instance, so their
' contents persist between events for the life of the window. Dispose releases the designer
' component container before the base form.
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports System.Data.SqlClient

Partial Public Class frmSetup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Created with the form, as is myDataSet below, so code can fill or merge into either one
    ''' without first checking for Nothing.
    ''' </summary>
    Dim m_ExamTypes As New DataSet
    Dim myDataSet As New DataSet
    ''' <summary>
    ''' Starts as Nothing, as do mySectionDataTable, m_TopNode and mySections. Any reader must check
    ''' for Nothing or run only after the field has been assigned.
    ''' </summary>
    Dim myDataTable As DataTable
    Dim mySectionDataTable As DataTable
    ''' <summary>
    ''' All four are typed Object, so any control or value fits. Using control members on them needs
    ''' a cast, or late binding when Option Strict is off.
    ''' </summary>
    Dim mySelControl, myNextControl, myPresentControl, myPathControl As Object
    ''' <summary>
    ''' The explicit False matches the Boolean default and only makes the starting state visible.
    ''' </summary>
    Dim m_TopicFound As Boolean = False
    ''' <summary>
    ''' Integer fields start at 0 here and in PkId_Subject. Until they are assigned they read as 0,
    ''' which code comparing ids must not mistake for a real key.
    ''' </summary>
    Dim m_SchoolId As Integer
    Dim m_TopNode As TreeNode
    Dim mySections As DataSet
    Dim PkId_Subject As Integer

#Region " Windows Form Designer generated code "


    Public Sub New()
        ' The base Form must be constructed before InitializeComponent adds controls to it. Custom
        ' setup belongs after that call so the controls already exist.
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only on an explicit Dispose call. On the finalizer path managed
        ' objects may already have been collected, so they are left alone.
        If disposing Then
            ' components stays Nothing when the form has no container-held components, so this
            ' check avoids a NullReferenceException.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Called whether or not disposing is True, so the base Form always frees its window handle
        ' and child controls.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents fields can be reassigned. Assigning a new instance detaches Handles-bound
    ''' handlers from the old object and attaches them to the new one.
    ''' </summary>
    Friend WithEvents SimpleTabControl1 As Boot.UI.SimpleTabControl
    Friend WithEvents TP_Standard As Boot.UI.SimpleTabPage
    Friend WithEvents TP_Subject As Boot.UI.SimpleTabPage
    Friend WithEvents TP_ExamTypes As Boot.UI.SimpleTabPage
    Friend WithEvents TP_QuestionTypes As Boot.UI.SimpleTabPage
    Friend WithEvents TP_Chapter As Boot.UI.SimpleTabPage
    Friend WithEvents TP_Topic As Boot.UI.SimpleTabPage
    ''' <summary>
    ''' The older DataGrid control is used here and for DataGrid1, while SectionsDataGridView is a
    ''' DataGridView. The two have different binding and column APIs, so grid code cannot be shared
    ''' between them.
    ''' </summary>
    Friend WithEvents dg_Standard As System.Windows.Forms.DataGrid
    Friend WithEvents RB_Standard_Save As SkinButton
    Friend WithEvents RenleLiaToolBarButton1 As SkinButton
    Friend WithEvents cmbBoard As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmbSub_Board As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    Friend WithEvents cmbSub_Standard As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents RenleLiaToolBarButton2 As SkinButton
    Friend WithEvents RenleLiaToolBarButton3 As SkinButton
    ''' <summary>
    ''' ContextMenu and MenuItem belong to the classic menu API. ContextMenu2 below is a
    ''' ContextMenuStrip whose items are ToolStripMenuItems, so items cannot be moved between the
    ''' two kinds.
    ''' </summary>
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuStandard As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSubject As System.Windows.Forms.MenuItem
    Friend WithEvents mnuChapter As System.Windows.Forms.MenuItem
    Friend WithEvents mnuStandardDel As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSubjectDel As System.Windows.Forms.MenuItem
    Friend WithEvents mnuChapterDel As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTopicDel As System.Windows.Forms.MenuItem
    Friend WithEvents TP_School As Boot.UI.SimpleTabPage
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents TP_Sections As Boot.UI.SimpleTabPage
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents MediumSecComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ExamNameComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents NoSectionTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnStart As VistaButton
    Friend WithEvents ContextMenu2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuAddGroup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDeleteGroup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenu3 As System.Windows.Forms.ContextMenu
    Friend WithEvents btnSave As VistaButton
    Friend WithEvents tvw_GivenSections As System.Windows.Forms.TreeView
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tvw_ExamTypes As System.Windows.Forms.TreeView
    Friend WithEvents CM_ExamTypes As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuExamTypeAdd As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExamTypeDelete As System.Windows.Forms.MenuItem
    Friend WithEvents tvw_QuestionTypes As System.Windows.Forms.TreeView
    Friend WithEvents mnuQuestionTypesAdd As System.Windows.Forms.MenuItem
    Friend WithEvents mnuQuestionTypesDelete As System.Windows.Forms.MenuItem
    Friend WithEvents CM_QuestionTypes As System.Windows.Forms.ContextMenu
    Friend WithEvents TP_Admin As Boot.UI.SimpleTabPage
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtOldUserName As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The password boxes are ordinary TextBox controls, and whether input is masked depends on
    ''' their PasswordChar or UseSystemPasswordChar settings.
    ''' </summary>
    Friend WithEvents txtOldPassword As System.Windows.Forms.TextBox
    Friend WithEvents txtNewPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtNewUserName As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents btnAdminSave As SkinButton
    Friend WithEvents llblSchConfigAdd As System.Windows.Forms.LinkLabel
    Friend WithEvents llblSch_ConfigDel As System.Windows.Forms.LinkLabel
    Friend WithEvents llblExamTypeDelete As System.Windows.Forms.LinkLabel
    Friend WithEvents llblExamTypeAdd As System.Windows.Forms.LinkLabel
    Friend WithEvents llblQTypeDelete As System.Windows.Forms.LinkLabel
    Friend WithEvents llblQTypeAdd As System.Windows.Forms.LinkLabel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    ''' <summary>
    ''' A DomainUpDown holds a list of arbitrary items and exposes its Text as a string, so any year
    ''' read from it must be parsed before numeric use.
    ''' </summary>
    Friend WithEvents dud_AcademicYear As System.Windows.Forms.DomainUpDown
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents AddMediumLinkLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents SubjectComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents QTMediumComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents PartsComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents SectionsStandardsTreeView As System.Windows.Forms.TreeView
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MoveUpButton As SkinButton
    Friend WithEvents MoveDownButton As SkinButton
    Friend WithEvents TP_SchoolConfig As Boot.UI.SimpleTabPage
    Friend WithEvents SaveButton As VistaButton
    Friend WithEvents BrowseButton As VistaButton
    Friend WithEvents LogoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents SchoolNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' Its FileName is meaningful only after ShowDialog returns DialogResult.OK. A cancelled dialog
    ''' leaves the previous or empty value in place.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents LogoPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents DeleteLinkLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents mnuLesson As System.Windows.Forms.MenuItem
    Friend WithEvents llblSch_ConfigEdit As System.Windows.Forms.LinkLabel
    Friend WithEvents mnuStandardEdit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSubjectEdit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuChapterEdit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTopicEdit As System.Windows.Forms.MenuItem
    Friend WithEvents QuestionTypeGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents QuestionTypeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents SaveQTypeButton As VistaButton
    Friend WithEvents AnswerTypeComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents EditLinkLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents mnuQuestionTypesEdit As System.Windows.Forms.MenuItem
    Friend WithEvents ExamTypeEditLinkLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents mnuExamTypeEdit As System.Windows.Forms.MenuItem
    Friend WithEvents SectionsDataGridView As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' These fields are column objects, not data. They take effect once added to a grid's Columns
    ''' collection, and code reading cells by column name relies on each column's Name.
    ''' </summary>
    Friend WithEvents SectionName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NoQ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Choice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MaxMarks As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SelQ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MainSection As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Q_Order As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SubHeading As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SecMarks As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SubjectsTabPage As Boot.UI.SimpleTabPage
    Friend WithEvents SubjectSaveButton As VistaButton
    Friend WithEvents SubjectTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents ClearButton As VistaButton
    ''' <summary>
    ''' Visual Basic names are case-insensitive, so these lowercase field names block any other
    ''' member of this class called Subject or Id.
    ''' </summary>
    Friend WithEvents subject As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents llblAcademicYearSave As System.Windows.Forms.LinkLabel
#End Region

End Class
