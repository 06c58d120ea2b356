' Provides a symbol picker that lists every installed font family and redraws Panel1 with the
' chosen font's characters. A character reaches myEditor.richTextBoxEx1 in one of two ways:
' directly through Panel1's LetterSelect event, or stored from Label_Click and inserted when
' Button1 is clicked. Both insertion paths set the selection font to the chosen family, keeping
' the editor's current size and style. They then replace the selected text with the character and
' reassign the editor's base font.
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports System.xml
Imports System

Public Class frmSymbol

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Dim m_Pen As System.Drawing.Color = System.Drawing.Color.LightBlue
    Dim myLabel As Label
    ''' <summary>
    ''' Holds the last letter passed by Label_Click and is used by Button1. It stays Nothing until a
    ''' label has been clicked.
    ''' </summary>
    Dim myLetter As String

    Private Sub frmSymbol_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Fam As FontFamily

        For Each Fam In FontFamily.Families
            cmbFont.Items.Add(Fam.Name)
        Next

        cmbFont.Text = "Symbol"

    End Sub

    Private Sub cmbFont_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFont.SelectedIndexChanged

        Try
            If cmbFont.Text <> "" Then
                ' Panel1 is hidden while it clears and redraws. The Finally block shows it again
                ' even when the redraw throws.
                Panel1.Visible = False
                Panel1.Clear()
                Panel1.Redraw(cmbFont.Text)
                Panel1.Visible = True
            End If

        Catch ex As System.Exception
            MessageBox.Show("Invalid Font", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Panel1.Visible = True
        End Try

    End Sub

    Private Sub Panel1_LetterSelect(ByVal Letter As String) Handles Panel1.LetterSelect
        Dim oldFont As Font = myEditor.richTextBoxEx1.Font
        Try
            ' If the chosen family cannot build a font, the constructor throws ArgumentException,
            ' and the method returns before any text is inserted.
            myEditor.richTextBoxEx1.SelectionFont = New System.Drawing.Font(cmbFont.Text, oldFont.Size, oldFont.Style, System.Drawing.GraphicsUnit.Point, Byte.MinValue)
        Catch ex As System.ArgumentException
            MessageBox.Show("Invalid Font", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End Try
        ' Replacing the selected text inserts the letter at the caret, or over the current
        ' selection, using the SelectionFont just set.
        myEditor.richTextBoxEx1.SelectedText = Letter
        myEditor.richTextBoxEx1.Font = oldFont
        Me.Focus()
    End Sub

    Private Sub Panel1_Label_Click(ByVal Letter As String) Handles Panel1.Label_Click
        myLetter = Letter
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim oldFont As Font = myEditor.richTextBoxEx1.Font
        Try
            myEditor.richTextBoxEx1.SelectionFont = New System.Drawing.Font(cmbFont.Text, oldFont.Size, oldFont.Style, System.Drawing.GraphicsUnit.Point, Byte.MinValue)
        Catch ex As System.ArgumentException
            MessageBox.Show("Invalid Font", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End Try
        ' Inserts the letter stored by the most recent Label_Click rather than one passed with an
        ' event.
        myEditor.richTextBoxEx1.SelectedText = myLetter
        myEditor.richTextBoxEx1.Font = oldFont
        Me.Focus()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
