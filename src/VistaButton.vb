Imports System.ComponentModel

''' <summary>
''' Command button used on the dialogs of the program.
''' </summary>
Public Class VistaButton
    Inherits Button

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal container As IContainer)
        MyBase.New()
        container.Add(Me)
    End Sub

    ''' <summary>
    ''' Mono draws no text whose line is taller than the button less 4 px each side (and than
    ''' Font.Height), as 9.75 pt bold in 23 px, so there the text is centred in the whole button.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        If Type.GetType("Mono.Runtime") IsNot Nothing AndAlso e.Graphics.MeasureString(Text, Font).Height > Math.Max(ClientSize.Height - 8, Font.Height) Then TextRenderer.DrawText(e.Graphics, Text, Font, ClientRectangle, If(Enabled, ForeColor, SystemColors.GrayText), TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
    End Sub
End Class
