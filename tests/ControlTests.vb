Imports System.ComponentModel
Imports System.Drawing.Printing

''' <summary>
''' Each test shows its form or control before acting on it, so the handles and layout exist when
''' the buttons, selections and FormatRange calls run.
''' </summary>
Public Class ControlTests
    <Fact>
    Public Sub StyleSwitchesCombineSwitchOffAndKeepTheOtherStylesOfEachRun()
        ' SimpleTabControl1 is set to page 1 before richTextBoxEx1 is used.
        Using e As New frmQuestionEditor
            e.Show()
            e.SimpleTabControl1.SelectedIndex = 1
            Dim box As RichTextBoxEx = e.richTextBoxEx1
            box.Text = "one two three"
            ' Bold, Italic and Underline on one word combine, and a second Bold turns bold off.
            box.Select(4, 3) : e.RTB_23.PerformClick() : e.RTB_24.PerformClick() : e.RTB_25.PerformClick()
            ' Word "two" is at index 4 with length 3. The assertions show that RTB_23, RTB_24 and
            ' RTB_25 add Bold, Italic and Underline, and that each click keeps the styles already
            ' there.
            Assert.Equal(FontStyle.Bold Or FontStyle.Italic Or FontStyle.Underline, box.SelectionFont.Style)
            ' A second RTB_23 click removes only Bold. The Italic and Underline from the earlier
            ' clicks stay.
            e.RTB_23.PerformClick()
            Assert.Equal(FontStyle.Italic Or FontStyle.Underline, box.SelectionFont.Style)
            ' A font, then a size, over runs of mixed styles: each run keeps its style and the font.
            Dim face As String = e.cmbFontName.Items.Cast(Of String).First(Function(f) f <> box.Font.Name)
            ' Index 0, length 13 covers "one two three", whose runs have different styles. The
            ' chosen face differs from box.Font.Name, so the check at 196 cannot pass on the
            ' untouched font.
            box.Select(0, 13) : e.cmbFontName.SelectedItem = face : e.cmbFontSize.SelectedItem = "14"
            ' Index 4 is the "t" of "two", the run styled above.
            box.Select(4, 1)
            Assert.Equal(FontStyle.Italic Or FontStyle.Underline, box.SelectionFont.Style)
            Assert.Equal(face, box.SelectionFont.Name)
            Assert.Equal(14.0F, box.SelectionFont.Size)
            ' Index 9 lies in "three", which never got a style. It stays Regular but still takes
            ' the new face.
            box.Select(9, 1) : Assert.Equal(FontStyle.Regular, box.SelectionFont.Style)
            Assert.Equal(face, box.SelectionFont.Name)
        End Using
    End Sub

    <Fact>
    Public Sub FormatRangeReturnsTheFirstCharacterLeftForTheNextPage()
        ' The page is a bitmap's Graphics, so layout runs without a printer.
        Using box As New RichTextBoxEx, page As New Bitmap(300, 400), g As Graphics = Graphics.FromImage(page)
            ' 400 copies of a 15-character phrase joined by spaces give 6399 characters, far more
            ' than fit on one 260 by 360 page.
            box.Text = String.Join(" ", Enumerable.Repeat("a question word", 400))
            Dim e As New PrintPageEventArgs(g, New Rectangle(20, 20, 260, 360), New Rectangle(0, 0, 300, 400), New PageSettings)
            ' The result is the index of the first character that did not fit.
            Dim first As Integer = box.FormatRange(True, e, 0, box.TextLength)
            ' The first page ends strictly inside the text, neither at 0 nor at the end.
            Assert.InRange(first, 1, box.TextLength - 1)
            ' The character before the break is a space, so the break falls at a word boundary.
            Assert.Equal(" "c, box.Text(first - 1))
            ' A call with False from the same start gives the same break as the call with True.
            Assert.Equal(first, box.FormatRange(False, e, 0, box.TextLength))
            Dim pages As Integer = 1, at As Integer = first
            ' The pages < 100 cap ends the loop if FormatRange stops advancing, instead of hanging
            ' the test.
            While at < box.TextLength AndAlso pages < 100
                at = box.FormatRange(False, e, at, box.TextLength) : pages += 1
            End While
            box.FormatRangeDone()
            ' The last call returns TextLength, which means all text was laid out.
            Assert.Equal(box.TextLength, at)
            Assert.InRange(pages, 3, 20)
        End Using
    End Sub

    <Fact>
    Public Sub SimpleTabControlRaisesActivatedTabForTheSelectedPage()
        Using host As New Form
            Dim tabs As New Boot.UI.SimpleTabControl
            Dim pages() As Boot.UI.SimpleTabPage = {New Boot.UI.SimpleTabPage, New Boot.UI.SimpleTabPage}
            Dim activated As New List(Of Integer)
            For i As Integer = 0 To 1
                ' Each lambda gets its own copy of the index, rather than every handler capturing
                ' the shared loop variable.
                Dim index As Integer = i
                AddHandler pages(i).ActivatedTab, Sub(s, e) activated.Add(index)
            Next
            ' Between BeginInit and EndInit, SelectedIndex 1 is set while Tabs is still empty.
            ' EndInit must then apply it to the pages added later.
            CType(tabs, ISupportInitialize).BeginInit()
            tabs.SelectedIndex = 1
            tabs.Tabs.AddRange(pages)
            host.Controls.Add(tabs)
            CType(tabs, ISupportInitialize).EndInit()
            host.Show()
            ' Only page 1 was activated, once, even though the index was set before the pages
            ' existed.
            Assert.Equal({1}, activated.ToArray())
            Assert.True(pages(1).Visible)
            Assert.False(pages(0).Visible)
            tabs.SelectedIndex = 0
            ' Choosing the already-selected index again adds no activation, as the {1, 0} check
            ' shows.
            tabs.SelectedIndex = 0
            Assert.Equal({1, 0}, activated.ToArray())
            Assert.True(pages(0).Visible)
        End Using
    End Sub
End Class
