' Runs a two-language glossary editor on one form. Entries live in the Entries table of
' XmlDataSet, are shown through EntriesBindingSource and EntriesDataGridView, and are stored as
' XML in a file named relative to the working directory. Load reads that file, and Save and every
' finished cell edit write it back. Button3 turns light blue after adds, deletes, imports and cell
' edits, and turns white again after Save. Typing in TextBox3 filters the grid by the English or
' Spanish column; with English selected, a few command words typed there turn oldglossary.txt into
' a pipe-separated glossary.txt, which the import button then reads and whose format the export
' button writes.
Imports System.Text
Imports System.IO

Public Class Form1
    ''' <summary>
    ''' A relative file name, so the XML file is looked up in the current working directory;
    ''' Form1_Load, Button3_Click and EntriesDataGridView_CellEndEdit all use this one path.
    ''' </summary>
    Dim xmlDataBaseData As String = "LOOKUP.data"
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' On a first run there is no file yet, so the table starts empty instead of ReadXml
        ' failing on a missing file.
        If My.Computer.FileSystem.FileExists(xmlDataBaseData) Then
            XmlDataSet.ReadXml(xmlDataBaseData)
        End If
        ' Puts the cursor in the search box so the user can type a term at once.
        TextBox3.Select()
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Adds a blank row through the binding source, so it appears in the grid and becomes the
        ' current row to edit.
        EntriesBindingSource.AddNew()
        Button3.BackColor = Color.LightSkyBlue
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            ' RemoveCurrent throws when the list is empty, and the Catch turns that into the
            ' message below.
            EntriesBindingSource.RemoveCurrent()
        Catch ex As Exception
            MessageBox.Show("There are no entries to be deleted.")
        End Try
        Button3.BackColor = Color.LightSkyBlue
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Validate commits the cell being edited, and EndEdit pushes the current row into the
        ' table, so WriteXml below saves the latest typed values.
        Me.Validate()
        Me.EntriesBindingSource.EndEdit()
        XmlDataSet.WriteXml(xmlDataBaseData)
        Dim value As Integer
        ' The window title shows the row count of the Entries table, with singular wording only
        ' for exactly one, e.g. 1 gives "1 term" and 3 gives "3 terms".
        value = XmlDataSet.Entries.Rows.Count
        If value = 1 Then
            Me.Text = value & " term in glossary - www.glossary-tool.example"
        Else
            Me.Text = value & " terms in glossary - www.glossary-tool.example"
        End If
        Button3.BackColor = Color.White
    End Sub
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' The date is formatted as day, abbreviated month name and four-digit year, so each day
        ' gets its own export file, and a second export on the same day overwrites it.
        Dim strDate As String = Date.Now.ToString("ddMMMyyyy")
        Dim answer As Integer
        answer = MessageBox.Show("Export entries to glossary_" & strDate & ".txt", "Export Glossary", MessageBoxButtons.OKCancel)
        ' Cancel does nothing; only OK runs the export.
        If answer = vbCancel Then
        ElseIf answer = vbOK Then
            Try
                ' An empty grid is sent to the same Catch as any write error, so both show the
                ' same "no terms" message.
                If EntriesDataGridView.Rows.Count = 0 Then Throw New InvalidOperationException("There are no terms to be exported.")
                Dim exportText As String = ""
                For Each r As DataGridViewRow In EntriesDataGridView.Rows
                    For Each c As DataGridViewCell In r.Cells
                        ' Only cells with a value are written, each followed by a pipe. For
                        ' example, cells 1, casa, house give "1|casa|house|" before the trim
                        ' below.
                        If c.Value IsNot Nothing Then
                            exportText &= c.FormattedValue.ToString & "|"
                        End If
                    Next
                    ' Drops the trailing pipe of the row just added and ends the line, so each
                    ' line has the same pipe-separated layout that Button7_Click splits.
                    exportText = exportText.Substring(0, exportText.Length - 1) & Environment.NewLine
                Next
                ' False means overwrite, not append, and the text is written as UTF-8 to match the
                ' import encoding.
                Dim writer As TextWriter = New StreamWriter("glossary_" & strDate & ".txt", False, Encoding.UTF8)
                writer.Write(exportText)
                writer.Dispose()
            Catch ex As Exception
                MessageBox.Show("There are no terms to be exported.", "EXPORT FAILED", MessageBoxButtons.OK)
            End Try
        End If
    End Sub
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Dim answer As Integer
        answer = MessageBox.Show("LOOKUP will read the file glossary.txt (UTF-8 encoding) and import all entries. If your file is not formatted correctly, there will be an error. LOOKUP has built-in functions to format old glossaries before you import them. For detailed instructions on how use these functions, visit www.glossary-tool.example.", "Import Glossary", MessageBoxButtons.OKCancel)
        If answer = vbCancel Then
        ElseIf answer = vbOK Then
            Try
                Dim line As String
                Dim fields As String()
                Using importer As StreamReader = New StreamReader("glossary.txt", Encoding.UTF8)
                    ' Peek returns -1 at end of stream, so the loop reads every line including the
                    ' last.
                    Do Until importer.Peek = -1
                        line = importer.ReadLine()
                        ' Each pipe-separated field fills the table's columns in order, e.g.
                        ' "1|casa|house" becomes three column values. A line with more fields than
                        ' columns, or a value that does not fit its column type, throws, and the
                        ' rows added before that line stay in the table.
                        fields = line.Split("|"c)
                        ' Blank lines are skipped, so a trailing newline at the end of the file
                        ' adds no empty row.
                        If Not (line = "") Then
                            XmlDataSet.Entries.Rows.Add(fields)
                            Button3.BackColor = Color.LightSkyBlue
                        End If
                    Loop
                End Using
            Catch ex As Exception
                ' Shows the runtime's description of whatever went wrong, such as a missing
                ' glossary.txt or a bad line.
                MessageBox.Show(Err.Description, "IMPORT FAILED", MessageBoxButtons.OK)
            End Try
        End If
    End Sub
    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        If RadioButton1.Checked = True Then
            ' Single quotes are doubled so the term stays one literal in the filter expression.
            ' For example, don't becomes 'don''t'. The % on both sides makes this a substring
            ' match. The Like wildcards * and % and the brackets are put in brackets, so that they
            ' match themselves.
            EntriesBindingSource.Filter = "English Like '%" & System.Text.RegularExpressions.Regex.Replace(TextBox3.Text.Replace("'", "''"), "[*%\[\]]", "[$0]") & "%'"
            ' The command words are checked only in English mode, and only after the filter above
            ' has already been set to the typed text.
            If TextBox3.Text = "?" Then
                MessageBox.Show("Prof. Tr. Mr Sample", "DEVELOPER", MessageBoxButtons.OK)
            ElseIf TextBox3.Text = "!number" Then
                Dim answer As Integer
                answer = MessageBox.Show("LOOKUP will read the file oldglossary.txt. It will format it, and create a new file called glossary.txt. You can use the new file to import all your terms to LOOKUP.", "GLOSSARY FORMATTING", MessageBoxButtons.OKCancel)
                If answer = vbCancel Then
                ElseIf answer = vbOK Then
                    Try
                        Dim importer As StreamReader = New StreamReader("oldglossary.txt", Encoding.UTF8)
                        Dim tempRead As String
                        Dim tempCnt As Integer
                        Dim glossary As String
                        ' Numbering starts at 1 and grows only for kept lines, so blank lines
                        ' leave no gaps, e.g. "  casa house " then an empty line then "perro dog"
                        ' gives "1|casa house" and "2|perro dog".
                        tempCnt = 1
                        Do Until importer.EndOfStream
                            tempRead = importer.ReadLine
                            tempRead = Trim(tempRead)
                            If Len(tempRead) > 0 Then
                                glossary = glossary & tempCnt & "|" & tempRead & vbCrLf
                                tempCnt = tempCnt + 1
                            End If
                        Loop
                        importer.Close()
                        Dim writer As TextWriter = New StreamWriter("glossary.txt", False, Encoding.UTF8)
                        writer.Write(glossary)
                        writer.Close()
                    Catch ex As Exception
                        MessageBox.Show(Err.Description, "GLOSSARY FORMATTING FAILED", MessageBoxButtons.OK)
                    End Try
                End If
            ElseIf TextBox3.Text = "!tabs" Then
                Dim answer As Integer
                answer = MessageBox.Show("LOOKUP will read the file oldglossary.txt. It will format it, and create a new file called glossary.txt. You can use the new file to import all your terms to LOOKUP.", "GLOSSARY FORMATTING", MessageBoxButtons.OKCancel)
                If answer = vbCancel Then
                ElseIf answer = vbOK Then
                    Try
                        Dim importer As StreamReader = New StreamReader("oldglossary.txt", Encoding.UTF8)
                        Dim tempRead As String
                        Dim tempCnt As Integer
                        Dim glossary As String
                        tempCnt = 1
                        Do Until importer.EndOfStream
                            tempRead = importer.ReadLine
                            tempRead = Trim(tempRead)
                            If Len(tempRead) > 0 Then
                                glossary = glossary & tempCnt & "|" & tempRead & vbCrLf
                                tempCnt = tempCnt + 1
                            End If
                        Loop
                        importer.Close()
                        ' Tabs become field separators, and the steps below shrink runs of pipes
                        ' from five down to two into one pipe. For example, "1|perro" + tab + tab
                        ' + "dog" gives "1|perro||dog", then "1|perro|dog".
                        glossary = Replace(glossary, vbTab, "|")
                        glossary = Replace(glossary, "|||||", "|")
                        glossary = Replace(glossary, "||||", "|")
                        glossary = Replace(glossary, "|||", "|")
                        glossary = Replace(glossary, "||", "|")
                        ' Removes spaces on either side of a pipe so no field starts or ends with
                        ' padding, e.g. "1|perro |  dog" becomes "1|perro|dog".
                        glossary = Replace(glossary, "     |", "|")
                        glossary = Replace(glossary, "    |", "|")
                        glossary = Replace(glossary, "   |", "|")
                        glossary = Replace(glossary, "  |", "|")
                        glossary = Replace(glossary, " |", "|")
                        glossary = Replace(glossary, "| ", "|")
                        ' Collapses runs of two to ten spaces inside fields to one space, longest
                        ' runs first, so a long run is not left as several shorter runs.
                        glossary = Replace(glossary, Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32), Chr(32))
                        glossary = Replace(glossary, Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32), Chr(32))
                        glossary = Replace(glossary, Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32), Chr(32))
                        glossary = Replace(glossary, Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32), Chr(32))
                        glossary = Replace(glossary, Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32), Chr(32))
                        glossary = Replace(glossary, Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32), Chr(32))
                        glossary = Replace(glossary, Chr(32) & Chr(32) & Chr(32) & Chr(32), Chr(32))
                        glossary = Replace(glossary, Chr(32) & Chr(32) & Chr(32), Chr(32))
                        glossary = Replace(glossary, Chr(32) & Chr(32), Chr(32))
                        ' Removes a pipe left at the end of a line, e.g. from a trailing tab, so
                        ' import does not get an extra empty field.
                        glossary = Replace(glossary, "|" & vbCrLf, vbCrLf)
                        glossary = Replace(glossary, "| " & vbCrLf, vbCrLf)
                        Dim writer As TextWriter = New StreamWriter("glossary.txt", False, Encoding.UTF8)
                        writer.Write(glossary)
                        writer.Close()
                    Catch ex As Exception
                        MessageBox.Show(Err.Description, "GLOSSARY FORMATTING FAILED", MessageBoxButtons.OK)
                    End Try
                End If
            ElseIf TextBox3.Text = "!colon" Then
                Dim answer As Integer
                answer = MessageBox.Show("LOOKUP will read the file oldglossary.txt. It will format it, and create a new file called glossary.txt. You can use the new file to import all your terms to LOOKUP.", "GLOSSARY FORMATTING", MessageBoxButtons.OKCancel)
                If answer = vbCancel Then
                ElseIf answer = vbOK Then
                    Try
                        Dim importer As StreamReader = New StreamReader("oldglossary.txt", Encoding.UTF8)
                        Dim tempRead As String
                        Dim tempCnt As Integer
                        Dim glossary As String
                        tempCnt = 1
                        Do Until importer.EndOfStream
                            tempRead = importer.ReadLine
                            tempRead = Trim(tempRead)
                            If Len(tempRead) > 0 Then
                                glossary = glossary & tempCnt & "|" & tempRead & vbCrLf
                                tempCnt = tempCnt + 1
                            End If
                        Loop
                        importer.Close()
                        ' Colons are turned into field separators, and the cleanup steps after
                        ' this are the same as in the tab mode above.
                        glossary = Replace(glossary, Chr(58), "|")
                        glossary = Replace(glossary, "|||||", "|")
                        glossary = Replace(glossary, "||||", "|")
                        glossary = Replace(glossary, "|||", "|")
                        glossary = Replace(glossary, "||", "|")
                        glossary = Replace(glossary, "     |", "|")
                        glossary = Replace(glossary, "    |", "|")
                        glossary = Replace(glossary, "   |", "|")
                        glossary = Replace(glossary, "  |", "|")
                        glossary = Replace(glossary, " |", "|")
                        glossary = Replace(glossary, "| ", "|")
                        glossary = Replace(glossary, Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32), Chr(32))
                        glossary = Replace(glossary, Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32), Chr(32))
                        glossary = Replace(glossary, Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32), Chr(32))
                        glossary = Replace(glossary, Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32), Chr(32))
                        glossary = Replace(glossary, Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32), Chr(32))
                        glossary = Replace(glossary, Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32), Chr(32))
                        glossary = Replace(glossary, Chr(32) & Chr(32) & Chr(32) & Chr(32), Chr(32))
                        glossary = Replace(glossary, Chr(32) & Chr(32) & Chr(32), Chr(32))
                        glossary = Replace(glossary, Chr(32) & Chr(32), Chr(32))
                        glossary = Replace(glossary, "|" & vbCrLf, vbCrLf)
                        glossary = Replace(glossary, "| " & vbCrLf, vbCrLf)
                        glossary = Replace(glossary, " : ", "|")
                        Dim writer As TextWriter = New StreamWriter("glossary.txt", False, Encoding.UTF8)
                        writer.Write(glossary)
                        writer.Close()
                    Catch ex As Exception
                        MessageBox.Show(Err.Description, "GLOSSARY FORMATTING FAILED", MessageBoxButtons.OK)
                    End Try
                End If
            End If
        ElseIf RadioButton2.Checked = True Then
            ' Spanish mode uses the same escaping as the English filter but checks no command
            ' words.
            EntriesBindingSource.Filter = "Spanish Like '%" & System.Text.RegularExpressions.Regex.Replace(TextBox3.Text.Replace("'", "''"), "[*%\[\]]", "[$0]") & "%'"
        End If
    End Sub
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        ' Runs whenever RadioButton2 gains or loses its check. Clearing the box raises
        ' TextChanged, which sets the filter for the newly chosen column when the box held text.
        TextBox3.Clear()
        TextBox3.Select()
    End Sub
    ''' <summary>
    ''' The data file is rewritten after every finished cell edit without pressing Save.
    ''' </summary>
    Private Sub EntriesDataGridView_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles EntriesDataGridView.CellEndEdit
        ' Marks the form as changed even though the lines below already write the file.
        Button3.BackColor = Color.LightSkyBlue
        Me.Validate()
        EntriesBindingSource.EndEdit()
        XmlDataSet.WriteXml(xmlDataBaseData)
    End Sub
End Class
