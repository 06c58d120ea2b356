' Edits a width and height: Load shows m_Width and m_Height, and only Button12 writes new values
' back before closing.
Option Explicit On
Public Class frmSize

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        ' Val reads leading digits, so "12px" gives 12 and non-numeric text gives 0.
        m_Width = Val(txtWidth.Text)
        m_Height = Val(txtHeight.Text)
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub frmSize_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtWidth.Text = m_Width
        txtHeight.Text = m_Height
    End Sub
End Class
