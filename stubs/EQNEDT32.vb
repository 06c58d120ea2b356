' Stand-in for Microsoft Equation Editor 3.0 (EQNEDT32.exe), the host program the question editor
' starts from Equation\ beside its exe. The build compiles this file alone into
' Equation/EQNEDT32.exe (src/QuestionBank.vbproj, target EquationEditor); it is not part of the
' program. A window takes an equation typed in linear form (x^2 + y_1 = sqrt(z)); Copy puts it on
' the clipboard, from where the user pastes it into the question, as with the real editor.
Imports System.Windows.Forms

Module EquationEditor
    Sub Main()
        Dim form As New Form With {.Text = "Equation Editor", .Width = 420, .Height = 100}
        Dim equation As New TextBox With {.Dock = DockStyle.Top}
        Dim copy As New Button With {.Text = "&Copy", .Dock = DockStyle.Bottom}
        AddHandler copy.Click, Sub() If equation.Text <> "" Then Clipboard.SetText(equation.Text)
        form.Controls.AddRange(New Control() {equation, copy})
        Application.Run(form)
    End Sub
End Module
