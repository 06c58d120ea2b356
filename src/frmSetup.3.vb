' Declares the subjects grid, its context menu and that menu's edit and delete items as private
' WithEvents controls of the setup form.
Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports SPB
Imports SPB.CommonFuncs

Partial Public Class frmSetup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets methods of this class attach to these controls' events through Handles
    ''' clauses.
    ''' </summary>
    Private WithEvents SubjectsDataGridView As System.Windows.Forms.DataGridView
    Private WithEvents SubjectsContextMenuStrip As System.Windows.Forms.ContextMenuStrip
    Private WithEvents editToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents deleteToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem

End Class
