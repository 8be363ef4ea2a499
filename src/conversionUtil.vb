Imports System.IO

''' <summary>
''' Four import pages; the name import (page 3, opened with sleuthImport True) reads a CSV file of
''' last name, first name, date of birth into Names. Pages 0 to 2 are shown by no caller.
''' </summary>
Public Class conversionUtil

    Private Sub conversionUtil_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Index 3 is the name import page; a caller that leaves sleuthImport False gets the form
        ' on its designer page.
        If sleuthImport Then ElTab1.SelectedTabPageIndex = 3
    End Sub

    Private Sub conversionUtil_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        ' Clearing the flag on close means the next opening starts on the default page and
        ' btnImport does nothing until a caller sets sleuthImport again.
        sleuthImport = False
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then txtFile.Text = OpenFileDialog1.FileName
    End Sub

    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click
        Try
            ' The import runs only when the form was opened as the name import; otherwise the
            ' click does nothing.
            If Not sleuthImport Then Exit Sub
            If Not File.Exists(txtFile.Text.Trim()) Then
                MessageBox.Show("Choose an existing CSV file first.", "Name import")
                Exit Sub
            End If
            Dim imported As Integer = 0, skipped As Integer = 0
            Using conn = ConnectK95()
                Using tx = conn.BeginTransaction()
                    For Each line As String In File.ReadAllLines(txtFile.Text.Trim())
                        ' Each line is split on every comma, and each field is trimmed of spaces
                        ' and then of double quotes, so "Smith", "John" gives Smith and John.
                        Dim parts() As String = line.Split(","c).Select(Function(p) p.Trim().Trim(""""c)).ToArray()
                        ' A blank line, or one that starts with a comma, has an empty first field
                        ' and is counted as skipped rather than imported.
                        If parts(0) = "" Then
                            skipped += 1
                            Continue For
                        End If
                        Dim dob As Date
                        ' Short lines are accepted: no second field stores an empty first name,
                        ' and a third field that is absent or does not parse as a date stores a
                        ' null date of birth.
                        Execute(conn, "INSERT INTO Names (Name_Last, Name_First, Name_DOB) VALUES (@p0, @p1, @p2)", parts(0), If(parts.Length > 1, parts(1), ""), If(parts.Length > 2 AndAlso Date.TryParse(parts(2), dob), CType(dob, Object), Nothing))
                        imported += 1
                    Next
                    tx.Commit()
                End Using
            End Using
            ' The counts cover every line read: each line adds one to either imported or skipped.
            lblResult.Text = imported & " name(s) imported, " & skipped & " line(s) skipped (no last name)."
            MessageBox.Show(lblResult.Text, "Name import")
        Catch ex As Exception
            Logger.LogError(ex)
            MessageBox.Show("The name import has encountered an error! " & ex.Message, "Name import", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
