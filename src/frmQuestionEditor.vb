' A question-editing form whose constructor builds its controls and whose Dispose releases them,
' declaring the print, file and font dialogs, skinned combo boxes, buttons and status bar it uses.
' It also holds paragraph-format mask constants and a SendMessage import that passes a PARAFORMAT2
' structure, plus per-instance editing state.
Imports System.Runtime.InteropServices
Imports ICSharpCode

Partial Public Class frmQuestionEditor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run first, because every WithEvents control field stays Nothing
    ''' until it does.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only when disposing is True; on the finalizer path they
        ' are skipped.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs on both paths, so the form's own handle is always released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these fields, and assigning a new object moves those
    ''' handlers to it.
    ''' </summary>
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents OFD As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SFD As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OFD_Image As System.Windows.Forms.OpenFileDialog
    Friend WithEvents FD As System.Windows.Forms.FontDialog
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents MediumComboBox As SkinComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents StandardComboBox As SkinComboBox
    Friend WithEvents SubjectComboBox As SkinComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ChapterComboBox As SkinComboBox
    Friend WithEvents QNoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents SaveButton As VistaButton
    Friend WithEvents DeleteButton As VistaButton
    Friend WithEvents ClearButton As VistaButton
    Friend WithEvents ExitButton As VistaButton
    Friend WithEvents StatusBarPanel1 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanel2 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanel3 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanel4 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents SB1 As System.Windows.Forms.StatusBar
    Friend WithEvents EP1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents Label7 As System.Windows.Forms.Label


    Const PFM_NUMBERING As Int32 = &H20

    Const BULLET_NUMBER As Int32 = 2

    ''' <summary>
    ''' This evaluates to &amp;H2000, which shares no bit with PFM_LINESPACING, so a mask built
    ''' from it carries only the numbering style bit.
    ''' </summary>
    Public Const PFM_NUMBERINGSTYLE As Long = &H2000
    ''' <summary>
    ''' The L suffix types the literal as Long, giving 32768, a bit distinct from the other PFM_
    ''' masks, so they can be combined with Or.
    ''' </summary>
    Public Const PFM_NUMBERINGSTART As Long = &H8000L
    Public Const PFM_LINESPACING As Long = &H100

    ''' <summary>
    ''' lParam is ByRef so the call can write the structure back, and HandleRef keeps the control
    ''' alive until the call returns.
    ''' </summary>
    <DllImport("user32", CharSet:=System.Runtime.InteropServices.CharSet.Auto)> _
    Private Shared Function SendMessage(ByVal hWnd As System.Runtime.InteropServices.HandleRef, ByVal msg As Int32, ByVal wParam As Int32, ByRef lParam As PARAFORMAT2) As Int32
    End Function

    Private m_nFirstCharOnPage As Int32  ' Holds the position of the
    ' first character of
    ' the next page to be printed.

    Private myMainEditor As Boolean = True

    Dim MaxQuestionNo As Integer
    Dim QId As Integer
    ''' <summary>
    ''' One DataTable is created per form instance and starts empty.
    ''' </summary>
    Dim myQuestionNosData As New DataTable

    Dim m_Error_Raise_Bool As Boolean = False

    Dim myLastFile As Long = 0

End Class
