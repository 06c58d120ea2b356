Imports System.Data.SqlClient
Module modCommon
    Public myZoomValue As Single
    Public m_Click_EqChar As Short
    Public m_Click_EqFontName As String
    Public m_Click_EqFont As Font
    Public m_Width As Short
    Public m_Height As Short
    Public myUsers As DataSet
    Public m_LoginUser As String
    Public m_QuestionEntry As Boolean
    Public m_QuestionModify As Boolean
    Public m_QuestionDelete As Boolean
    Public m_QuestionPrepare As Boolean
    Public m_Q_Bln As Boolean = False
    Public m_Q_SelNo As Short = 0
    Public m_Q_SelPath As String = ""
    ''' <summary>
    ''' Printed as the first header row of the Word export; empty until set.
    ''' </summary>
    Public m_SchoolName As String = ""
    ''' <summary>
    ''' One editor form shared by all callers of this module.
    ''' </summary>
    Public myEditor As New frmQuestionEditor
    ''' <summary>
    ''' The name and type arrays are read in parallel, so the type array needs at least as many
    ''' entries. Only "String", "Double", "Int32" and "Date" are matched, and the match is
    ''' case-sensitive. Date maps to DateTime.
    ''' </summary>
    Public Sub DataTableColumnsAdd(ByVal myDataTable As DataTable, ByVal arrdtColName() As String, ByVal arrdtColType() As String)
        Dim myColumn As DataColumn,
            idxColName As Integer,
            Typ As String

        For idxColName = 0 To UBound(arrdtColName)
            Typ = arrdtColType(idxColName)
            If Typ = "String" Then
                ' Create a DataColumn object of the String type.
                myColumn = New DataColumn(arrdtColName(idxColName), _
                      GetType(System.String))
            ElseIf Typ = "Double" Then
                ' Create a DataColumn object of the Double type.
                myColumn = New DataColumn(arrdtColName(idxColName), _
                      GetType(System.Double))
            ElseIf Typ = "Int32" Then
                ' Create a DataColumn object of the Int32 type.
                myColumn = New DataColumn(arrdtColName(idxColName), _
                      GetType(System.Int32))
            ElseIf Typ = "Date" Then
                ' Create a DataColumn object of the DateTime type.
                myColumn = New DataColumn(arrdtColName(idxColName), _
                      GetType(System.DateTime))
            Else
                ' An unknown type name leaves the column as Nothing, and Columns.Add then throws
                ' ArgumentNullException.
                myColumn = Nothing
            End If

            ' Adds the column to the table
            myDataTable.Columns.Add(myColumn)
        Next idxColName
    End Sub
    Public m_ImageFrom As String = ""
    Public m_ImageSel As Boolean = False
    Public m_SavedImage As Bitmap = Nothing
    Public m_ValidSerialKey As Boolean = False
    ''' <summary>
    ''' Under Mono, lets the add dialogs' grids keep every name typed into them. Mono's grid starts an
    ''' AddNew row on the table's view for its new row, and the view announces that row again once it
    ''' is committed, so the grid loses track of its new row and the next name lands in the same row.
    ''' Here the view adds no rows: the table holds an empty last row to type into, and the next one
    ''' is added as its edit begins. A repeated name (the table's ConstraintException) is shown, as
    ''' Windows' grid reports it, and stays in its cell to be corrected or undone with Escape.
    ''' Call before the grid is bound.
    ''' </summary>
    Public Sub KeepTypedGridRows(ByVal grid As DataGridView, ByVal table As DataTable)
        If Type.GetType("Mono.Runtime") Is Nothing Then Exit Sub
        table.DefaultView.AllowNew = False
        table.Rows.Add()
        AddHandler grid.CellBeginEdit, Sub(s, e) If e.RowIndex = grid.Rows.Count - 1 Then table.Rows.Add()
        AddHandler grid.DataError, Sub(s, e) MessageBox.Show(e.Exception.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

End Module
