''' <summary>
''' Loads and saves exam sections and their subject rows as one DataSet with tables named Sections
''' and Subjects. GetSections fills both tables and sets column defaults, the caller edits the
''' DataSet, and SaveSections writes it back. On save, new rows get a shared SId, and
''' OleDbCommandBuilder generates the insert, update and delete commands. SaveSections looks both
''' tables up by name, so the names must stay the same between these calls.
''' </summary>
Public Class SectionsClass

    Public Shared Function GetSections(ByVal MediumId As Integer, ByVal ExamId As Integer, ByVal Parts As String) As DataSet

        Using cn As OleDb.OleDbConnection = ConnectionClass.GetConnection
            Dim da As OleDb.OleDbDataAdapter
            da = New OleDb.OleDbDataAdapter("Select * from Sections where ExamId=@ExamId and mediumId=@mediumId and Parts=@Parts", cn)
            da.SelectCommand.Parameters.AddWithValue("@ExamId", ExamId)
            da.SelectCommand.Parameters.AddWithValue("@mediumId", MediumId)
            da.SelectCommand.Parameters.AddWithValue("@Parts", Parts)

            Dim dset As New DataSet
            ' Fill opens and closes the connection itself, because it is never opened here.
            da.Fill(dset, "Sections")
            If dset.Tables("Sections").Rows.Count > 0 Then
                ' Subjects are loaded only for the first matching section's SId; when no section
                ' matches, SId=0 is queried so the table still gets its columns for new rows.
                da = New OleDb.OleDbDataAdapter("Select * from Sections_Subjects Where SId=@SId", cn)
                da.SelectCommand.Parameters.AddWithValue("@SId", dset.Tables("Sections").Rows(0)("SId"))
            Else
                da = New OleDb.OleDbDataAdapter("Select * from Sections_Subjects Where SId=0", cn)
            End If

            da.Fill(dset, "Subjects")

            ' These defaults make rows the caller adds inherit the current medium, exam and parts,
            ' plus the existing SId when there is one; an SId left NULL is filled in by
            ' SaveSections.
            dset.Tables("Sections").Columns("MediumId").DefaultValue = MediumId
            dset.Tables("Sections").Columns("ExamId").DefaultValue = ExamId
            dset.Tables("Sections").Columns("Parts").DefaultValue = Parts
            If dset.Tables("Sections").Rows.Count > 0 Then
                dset.Tables("Sections").Columns("SId").DefaultValue = dset.Tables("Sections").Rows(0)("SId")
            End If

            Return dset

        End Using

    End Function

    Public Shared Function GetSectionsView(ByVal MediumId As Integer, ByVal ExamId As Integer, ByVal Parts As String) As DataTable

        Using cn As OleDb.OleDbConnection = ConnectionClass.GetConnection
            Dim da As OleDb.OleDbDataAdapter
            ' Returns a fixed set of display columns for every section of the given exam and
            ' medium.
            da = New OleDb.OleDbDataAdapter("Select SectionName, NoQ, Choice, MaxMarks, SelQ, MainSection, Q_Order, SubHeading, SecMarks from Sections where ExamId=@ExamId and mediumId=@mediumId", cn)
            da.SelectCommand.Parameters.AddWithValue("@ExamId", ExamId)
            da.SelectCommand.Parameters.AddWithValue("@mediumId", MediumId)

            Dim dt As New DataTable("Sections")
            da.Fill(dt)

            Return dt

        End Using

    End Function

    Public Shared Function SaveSections(ByVal Sections As DataSet) As Integer


        ' -1 means the DataSet had no changes and nothing was written.
        If Sections.HasChanges Then
            Dim da As New OleDb.OleDbDataAdapter
            Dim rowsAffected As Integer
            Using cn As OleDb.OleDbConnection = ConnectionClass.GetConnection

                If Sections.Tables("Sections").Rows.Count > 0 Then

                    cn.Open()

                    Dim cm As OleDb.OleDbCommand
                    ' The next SId is the table's maximum plus one, or 1 when the table is empty
                    ' and Max returns NULL; a maximum of 7 gives 8.
                    cm = New OleDb.OleDbCommand("Select Max(SId) from Sections", cn)

                    Dim SId As Object = cm.ExecuteScalar()
                    Dim NewSId As Integer
                    If IsDBNull(SId) Then
                        NewSId = 1
                    Else
                        NewSId = Convert.ToInt32(SId) + 1
                    End If

                    For Each dr As DataRow In Sections.Tables("Sections").Rows
                        ' Deleted rows are skipped because their values cannot be read. Only rows
                        ' whose SId is still NULL get the new value, so section and subject rows
                        ' saved together share one SId.
                        If dr.RowState <> DataRowState.Deleted AndAlso IsDBNull(dr("SId")) Then
                            dr("SId") = NewSId
                        End If
                    Next

                    For Each dr As DataRow In Sections.Tables("Subjects").Rows
                        If dr.RowState <> DataRowState.Deleted AndAlso IsDBNull(dr("SId")) Then
                            dr("SId") = NewSId
                        End If
                    Next

                End If

                da = New OleDb.OleDbDataAdapter("Select * from Sections", cn)
                Dim cb As New OleDb.OleDbCommandBuilder(da)
                ' Sections are written before Subjects, and only the Sections row count is
                ' returned.
                rowsAffected = da.Update(Sections.Tables("Sections"))

                da = New OleDb.OleDbDataAdapter("Select * from Sections_Subjects", cn)
                cb = New OleDb.OleDbCommandBuilder(da)
                da.Update(Sections.Tables("Subjects"))

                Return rowsAffected

            End Using

        Else

            Return -1

        End If

    End Function

End Class
