' Repaginates the question table whenever a question type or a priority choice is committed, and
' the two handlers run the same steps. Each handler clears every row's Page value and filters
' myQuestions by the narrowest nonzero choice among topic, chapter and subject, plus either type
' or priority. It then rebuilds one button per page in PagesFlowLayoutPanel, each wired to
' PageButton_Click. It writes each matching row's page number into its Page column and calls
' FillControls(1) to show page one. Nothing happens until myQuestions is loaded and the per-page
' text parses to a positive integer.
Partial Public Class frmQSelection
    Inherits System.Windows.Forms.Form

    Private Sub QuestionTypeComboBox_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuestionTypeComboBox.SelectionChangeCommitted
        Dim selectedQuestions As DataRow()
        Dim noPages As Integer
        Dim pagesNo As Double
        Dim noOfQuestionsPerPage As Integer
        Dim _dr As DataRow

        ' Both guards also stop the handler during form setup, before the table is filled or the
        ' combo box has an item selected.
        If myQuestions Is Nothing Then Exit Sub
        If QuestionTypeComboBox.SelectedIndex < 0 Then Exit Sub
        ' A blank, non-numeric or zero per-page value leaves the old buttons and page numbers in
        ' place, which avoids a division by zero below.
        If Integer.TryParse(QuestionsPerPageTextBox.Text, noOfQuestionsPerPage) AndAlso noOfQuestionsPerPage > 0 Then
            ' Every row is reset first, so rows left out by the new filter keep no page from an
            ' earlier filter and cannot show up on any page.
            For Each _dr In myQuestions.Rows
                _dr("Page") = DBNull.Value
            Next
            ' Zero in a selector means "no filter". Topic is checked first, then chapter, then
            ' subject, so only the narrowest nonzero one goes into the expression and the broader
            ' ones are ignored.
            If Convert.ToInt32(TopicComboBox.SelectedValue) = 0 Then
                If Convert.ToInt32(ChapterSelComboBox.SelectedValue) = 0 Then
                    If Convert.ToInt32(SubjectSelComboBox.SelectedValue) = 0 Then
                        If QuestionTypeComboBox.SelectedValue = 0 And QPriorityComboBox.SelectedValue = 0 Then
                            ' Select with an empty filter expression returns every row of the
                            ' table.
                            selectedQuestions = myQuestions.Select("")
                        Else
                            ' Only one of type and priority ever reaches the expression. When both
                            ' are nonzero, the type filter is used and the priority choice is
                            ' dropped.
                            If QuestionTypeComboBox.SelectedValue = 0 Then
                                selectedQuestions = myQuestions.Select("QPriorityId=" & QPriorityComboBox.SelectedValue & "")
                            Else
                                selectedQuestions = myQuestions.Select("QTypeId=" & QuestionTypeComboBox.SelectedValue & "")
                            End If
                        End If
                    Else
                        If QuestionTypeComboBox.SelectedValue = 0 And QPriorityComboBox.SelectedValue = 0 Then
                            ' The subject id is passed through Convert.ToInt32 and then CStr, so
                            ' the filter is a plain numeric comparison such as "SubjectId=4". Type
                            ' and priority values are concatenated as they are.
                            selectedQuestions = myQuestions.Select("SubjectId=" + CStr(Convert.ToInt32(SubjectSelComboBox.SelectedValue)) + "")
                        Else
                            If QuestionTypeComboBox.SelectedValue = 0 Then
                                selectedQuestions = myQuestions.Select("SubjectId=" & CStr(Convert.ToInt32(SubjectSelComboBox.SelectedValue)) & " and QPriorityId=" & QPriorityComboBox.SelectedValue & "")
                            Else
                                selectedQuestions = myQuestions.Select("SubjectId=" & CStr(Convert.ToInt32(SubjectSelComboBox.SelectedValue)) & " and QTypeId=" & QuestionTypeComboBox.SelectedValue & "")
                            End If
                        End If
                    End If
                Else
                    If QuestionTypeComboBox.SelectedValue = 0 And QPriorityComboBox.SelectedValue = 0 Then
                        selectedQuestions = myQuestions.Select("ChapterId=" + CStr(Convert.ToInt32(ChapterSelComboBox.SelectedValue)) + "")
                    Else
                        If QuestionTypeComboBox.SelectedValue = 0 Then
                            selectedQuestions = myQuestions.Select("ChapterId=" & CStr(Convert.ToInt32(ChapterSelComboBox.SelectedValue)) & " and QPriorityId=" & QPriorityComboBox.SelectedValue & "")
                        Else
                            selectedQuestions = myQuestions.Select("ChapterId=" & CStr(Convert.ToInt32(ChapterSelComboBox.SelectedValue)) & " and QTypeId=" & QuestionTypeComboBox.SelectedValue & "")
                        End If
                    End If
                End If
            Else
                If QuestionTypeComboBox.SelectedValue = 0 And QPriorityComboBox.SelectedValue = 0 Then
                    selectedQuestions = myQuestions.Select("TopicId=" + CStr(Convert.ToInt32(TopicComboBox.SelectedValue)) + "")
                Else
                    If QuestionTypeComboBox.SelectedValue = 0 Then
                        selectedQuestions = myQuestions.Select("TopicId=" & CStr(Convert.ToInt32(TopicComboBox.SelectedValue)) & " and QPriorityId=" & QPriorityComboBox.SelectedValue & "")
                    Else
                        selectedQuestions = myQuestions.Select("TopicId=" & CStr(Convert.ToInt32(TopicComboBox.SelectedValue)) & " and QTypeId=" & QuestionTypeComboBox.SelectedValue & "")
                    End If
                End If
            End If
            ' A match count no larger than the per-page count yields one page. For example, 3
            ' matches at 10 per page give 1 page, and zero matches still give one page button.
            If selectedQuestions.Length > noOfQuestionsPerPage Then
                pagesNo = selectedQuestions.Length / noOfQuestionsPerPage
            Else : pagesNo = 1
            End If
            ' The label shows the filtered count, not the size of the whole table.
            NoofQuestionsLabel.Text = "No of Questions: " & CStr(selectedQuestions.Length)
            noPages = 0
            ' Rounds the division up. With 23 questions and 5 per page, 4.6 becomes 4 and then 5
            ' pages. An exact 20 / 5 stays 4.
            If pagesNo <> Math.Floor(pagesNo) Then
                noPages = Convert.ToInt32(Math.Floor(pagesNo))
                noPages += 1
            Else : noPages = Convert.ToInt32(pagesNo)
            End If
            ' Disposing a child removes it from the panel, so this loop ends once the panel is
            ' empty. It also frees the old buttons' window handles instead of only detaching them.
            Do While PagesFlowLayoutPanel.Controls.Count > 0
                PagesFlowLayoutPanel.Controls(0).Dispose()
            Loop
            PagesFlowLayoutPanel.Controls.Clear()
            ' c is a running row index shared across all pages. It is not reset per page, so each
            ' page continues where the previous one stopped.
            Dim c = 0
            For i = 1 To noPages
                ' PageButton is a form-level field that is reassigned on every pass. After the
                ' loop it holds only the last button, while the panel holds them all.
                PageButton = New Button
                PageButton.Name = "Page" + CStr(i)
                PageButton.Text = CStr(i)
                PageButton.Width = 29
                PageButton.Height = 24
                PageButton.FlatStyle = FlatStyle.Flat
                ' Page 1 is drawn green because FillControls(1) below opens on it, and the other
                ' pages start red.
                If i = 1 Then
                    PageButton.BackColor = Color.Green
                    PageButton.ForeColor = Color.Black
                Else
                    PageButton.BackColor = Color.IndianRed
                    PageButton.ForeColor = Color.White
                End If
                AddHandler PageButton.Click, AddressOf PageButton_Click
                PagesFlowLayoutPanel.Controls.Add(PageButton)
                ' The j loop only counts out noOfQuestionsPerPage steps, and c does the indexing.
                ' With 23 rows at 5 per page, page 5 gets rows 20 to 22, and steps 23 and 24 fail
                ' the bound check and assign nothing.
                For j = c To c + noOfQuestionsPerPage - 1
                    If c < selectedQuestions.Length Then
                        selectedQuestions(c)("Page") = i
                    End If
                    c = c + 1
                Next
            Next
            ' The controls panel is hidden while FillControls loads page 1 and is shown again
            ' afterwards, so it is not visible partway through the refill.
            pnlControls.Visible = False
            FillControls(1)
            pnlControls.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Repeats the type handler step for step on a priority change, so a change to the filtering or
    ''' paging in one handler must be made in the other too.
    ''' </summary>
    Private Sub QPriorityComboBox_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QPriorityComboBox.SelectionChangeCommitted
        Dim selectedQuestions As DataRow()
        Dim noPages As Integer
        Dim pagesNo As Double
        Dim noOfQuestionsPerPage As Integer
        Dim _dr As DataRow

        If myQuestions Is Nothing Then Exit Sub
        ' A priority box with nothing selected ends the handler before any row or button is
        ' touched.
        If QPriorityComboBox.SelectedIndex < 0 Then Exit Sub
        If Integer.TryParse(QuestionsPerPageTextBox.Text, noOfQuestionsPerPage) AndAlso noOfQuestionsPerPage > 0 Then
            ' The Page column is cleared on every row of the table, not only on the rows matched
            ' last time.
            For Each _dr In myQuestions.Rows

                _dr("Page") = DBNull.Value
            Next
            If Convert.ToInt32(TopicComboBox.SelectedValue) = 0 Then
                If Convert.ToInt32(ChapterSelComboBox.SelectedValue) = 0 Then
                    If Convert.ToInt32(SubjectSelComboBox.SelectedValue) = 0 Then
                        ' The same precedence applies here. When a type is chosen, the newly
                        ' committed priority is left out of the filter expression.
                        If QuestionTypeComboBox.SelectedValue = 0 And QPriorityComboBox.SelectedValue = 0 Then
                            selectedQuestions = myQuestions.Select("")
                        Else
                            If QuestionTypeComboBox.SelectedValue = 0 Then
                                selectedQuestions = myQuestions.Select("QPriorityId=" & QPriorityComboBox.SelectedValue & "")
                            Else
                                selectedQuestions = myQuestions.Select("QTypeId=" & QuestionTypeComboBox.SelectedValue & "")
                            End If
                        End If
                    Else
                        If QuestionTypeComboBox.SelectedValue = 0 And QPriorityComboBox.SelectedValue = 0 Then
                            selectedQuestions = myQuestions.Select("SubjectId=" + CStr(Convert.ToInt32(SubjectSelComboBox.SelectedValue)) + "")
                        Else
                            If QuestionTypeComboBox.SelectedValue = 0 Then
                                selectedQuestions = myQuestions.Select("SubjectId=" & CStr(Convert.ToInt32(SubjectSelComboBox.SelectedValue)) & " and QPriorityId=" & QPriorityComboBox.SelectedValue & "")
                            Else
                                selectedQuestions = myQuestions.Select("SubjectId=" & CStr(Convert.ToInt32(SubjectSelComboBox.SelectedValue)) & " and QTypeId=" & QuestionTypeComboBox.SelectedValue & "")
                            End If
                        End If
                    End If
                Else
                    If QuestionTypeComboBox.SelectedValue = 0 And QPriorityComboBox.SelectedValue = 0 Then
                        selectedQuestions = myQuestions.Select("ChapterId=" + CStr(Convert.ToInt32(ChapterSelComboBox.SelectedValue)) + "")
                    Else
                        If QuestionTypeComboBox.SelectedValue = 0 Then
                            selectedQuestions = myQuestions.Select("ChapterId=" & CStr(Convert.ToInt32(ChapterSelComboBox.SelectedValue)) & " and QPriorityId=" & QPriorityComboBox.SelectedValue & "")
                        Else
                            selectedQuestions = myQuestions.Select("ChapterId=" & CStr(Convert.ToInt32(ChapterSelComboBox.SelectedValue)) & " and QTypeId=" & QuestionTypeComboBox.SelectedValue & "")
                        End If
                    End If
                End If
            Else
                If QuestionTypeComboBox.SelectedValue = 0 And QPriorityComboBox.SelectedValue = 0 Then
                    selectedQuestions = myQuestions.Select("TopicId=" + CStr(Convert.ToInt32(TopicComboBox.SelectedValue)) + "")
                Else
                    If QuestionTypeComboBox.SelectedValue = 0 Then
                        selectedQuestions = myQuestions.Select("TopicId=" & CStr(Convert.ToInt32(TopicComboBox.SelectedValue)) & " and QPriorityId=" & QPriorityComboBox.SelectedValue & "")
                    Else
                        selectedQuestions = myQuestions.Select("TopicId=" & CStr(Convert.ToInt32(TopicComboBox.SelectedValue)) & " and QTypeId=" & QuestionTypeComboBox.SelectedValue & "")
                    End If
                End If
            End If
            ' The division is done in Double, so 7 rows at 3 per page give 2.33 rather than
            ' integer-truncated 2, and the step below can round it up.
            If selectedQuestions.Length > noOfQuestionsPerPage Then
                pagesNo = selectedQuestions.Length / noOfQuestionsPerPage
            Else : pagesNo = 1
            End If
            NoofQuestionsLabel.Text = "No of Questions: " & CStr(selectedQuestions.Length)
            noPages = 0
            ' Ceiling: for example, 7 / 3 gives 2.33…, so the result is 3 pages.
            If pagesNo <> Math.Floor(pagesNo) Then
                noPages = Convert.ToInt32(Math.Floor(pagesNo))
                noPages += 1
            Else : noPages = Convert.ToInt32(pagesNo)
            End If
            ' All old page buttons are disposed before new ones are added, so the panel never
            ' mixes buttons from two filterings.
            Do While PagesFlowLayoutPanel.Controls.Count > 0
                PagesFlowLayoutPanel.Controls(0).Dispose()
            Loop
            PagesFlowLayoutPanel.Controls.Clear()
            Dim c = 0
            ' One button is created per page, numbered from 1. Its Name "Page" plus the number is
            ' unique among the panel's children.
            For i = 1 To noPages
                PageButton = New Button
                PageButton.Name = "Page" + CStr(i)
                PageButton.Text = CStr(i)
                PageButton.Width = 29
                PageButton.Height = 24
                PageButton.FlatStyle = FlatStyle.Flat
                If i = 1 Then
                    PageButton.BackColor = Color.Green
                    PageButton.ForeColor = Color.Black
                Else
                    PageButton.BackColor = Color.IndianRed
                    PageButton.ForeColor = Color.White
                End If
                AddHandler PageButton.Click, AddressOf PageButton_Click
                PagesFlowLayoutPanel.Controls.Add(PageButton)
                ' Each pass through the j loop moves c forward by one, whether or not a row
                ' remains. The bound check keeps the final, shorter page from indexing past the
                ' array.
                For j = c To c + noOfQuestionsPerPage - 1
                    If c < selectedQuestions.Length Then
                        selectedQuestions(c)("Page") = i
                    End If
                    c = c + 1
                Next
            Next
            ' As in the type handler, the display always resets to page 1 after repaginating,
            ' whatever page was open before.
            pnlControls.Visible = False
            FillControls(1)
            pnlControls.Visible = True
        End If
    End Sub

End Class
