''' <summary>
''' Tests that drive Form1 as a user would, through its buttons, grid and search box, each against
''' files in its own temporary folder. The constructor makes that folder the working directory, so
''' relative names such as LOOKUP.data and glossary.txt resolve there. Fixtures are written with
''' xmlDataSet and results are read back from the grid. Message boxes are answered by a timer while
''' the job runs, and every form a test opens is disposed before the folder is deleted.
''' </summary>
Public Class JobTests
    Implements IDisposable

    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly forms As New List(Of Form1)

    Public Sub New()
        Directory.CreateDirectory(folder)
        ' Every relative file name used by the tests and by Form1 resolves inside this fresh,
        ' empty folder.
        Environment.CurrentDirectory = folder
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f In forms
            f.Dispose()
        Next
        ' The forms are disposed before the recursive delete.
        Directory.Delete(folder, True)
    End Sub

    ' Starts Form1 the way the program does: shown, so that Load reads LOOKUP.data.
    Private Function Start() As Form1
        Dim f As New Form1()
        forms.Add(f)
        ' Showing the form raises Load, and DoEvents pumps pending messages so the grid is filled
        ' before it is read.
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ' The entries the grid lists, as English/Spanish.
    Private Shared Function Listed(f As Form1) As String()
        ' Column 0 holds the id, so only cells 1 and 2 are joined; a blank new row formats as "/"
        ' because Nothing formats as an empty string.
        Return f.EntriesDataGridView.Rows.Cast(Of DataGridViewRow)().Select(Function(r) String.Format("{0}/{1}", r.Cells(1).Value, r.Cells(2).Value)).ToArray()
    End Function

    ' Runs a job and answers each message box it shows; returns the captions of the boxes.
    Private Shared Function Answering(answer As DialogResult, job As Action) As List(Of String)
        Dim captions As New List(Of String)
        ' A modal box runs its own message loop, so this timer still ticks every 20 ms while job
        ' is blocked in ShowDialog or MessageBox.
        Using timer As New Timer With {.Interval = 20}
            AddHandler timer.Tick,
                Sub()
                    For Each box As Form In Application.OpenForms
                        ' Form1 windows and boxes already given a result are skipped, so each box
                        ' is recorded once; setting DialogResult closes a modal form, and Exit For
                        ' answers a single box per tick.
                        If Not TypeOf box Is Form1 AndAlso box.Visible AndAlso box.DialogResult = DialogResult.None Then
                            captions.Add(box.Text)
                            box.DialogResult = answer
                            Exit For
                        End If
                    Next
                End Sub
            timer.Start()
            job()
        End Using
        Return captions
    End Function

    ' Types into a cell and leaves it, as the user does.
    Private Shared Sub Type(f As Form1, row As Integer, column As Integer, text As String)
        f.EntriesDataGridView.CurrentCell = f.EntriesDataGridView.Rows(row).Cells(column)
        f.EntriesDataGridView.BeginEdit(True)
        f.EntriesDataGridView.EditingControl.Text = text
        ' Moving to the other term column (3 - 2 = 1, or 3 - 1 = 2) ends the edit and commits the
        ' typed text.
        f.EntriesDataGridView.CurrentCell = f.EntriesDataGridView.Rows(row).Cells(3 - column)
    End Sub

    ' Writes LOOKUP.data holding the given English/Spanish entries.
    Private Shared Sub Saved(ParamArray entries As String())
        Dim data As New xmlDataSet()
        For Each entry In entries
            Dim terms = entry.Split("/"c)
            ' Ids run 1, 2, 3 in argument order, and each entry must contain a "/" or terms(1) is
            ' out of range.
            data.Entries.Rows.Add(data.Entries.Rows.Count + 1, terms(0), terms(1))
        Next
        data.WriteXml("LOOKUP.data")
    End Sub

    <Fact>
    Public Sub StartListsEachSavedEntryOnce()
        ' With no LOOKUP.data the grid starts empty; the second Start is a new form that reads the
        ' file just written.
        Assert.Empty(Listed(Start()))
        Saved("cat/gato", "dog/perro")
        Assert.Equal({"cat/gato", "dog/perro"}, Listed(Start()))
    End Sub

    <Fact>
    Public Sub AddGivesOneBlankEntry()
        Dim f = Start()
        f.Button1.PerformClick()
        Assert.Equal({"/"}, Listed(f))
        ' Adding changes Button3 to LightSkyBlue, and saving turns it back to White.
        Assert.Equal(Color.LightSkyBlue, f.Button3.BackColor)
        Saved("cat/gato")
        f = Start()
        f.Button1.PerformClick()
        Assert.Equal({"cat/gato", "/"}, Listed(f))
    End Sub

    <Fact>
    Public Sub EditWritesTheDataFile()
        Saved("cat/gato")
        Dim f = Start()
        Type(f, 0, 2, "gatito")
        ' A freshly started form already shows the edit, so the cell change alone writes the file,
        ' without Button3.
        Assert.Equal({"cat/gatito"}, Listed(Start()))
        f.Button1.PerformClick()
        Type(f, 1, 1, "dog")
        Assert.Equal({"cat/gatito", "dog/"}, Listed(Start()))
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheCurrentEntry()
        ' Delete on an empty glossary shows one box whose caption is empty.
        Assert.Equal({""}, Answering(DialogResult.OK, Sub() Start().Button2.PerformClick()))
        Saved("cat/gato", "dog/perro", "owl/búho")
        Dim f = Start()
        f.EntriesDataGridView.CurrentCell = f.EntriesDataGridView.Rows(1).Cells(1)
        f.Button2.PerformClick()
        Assert.Equal({"cat/gato", "owl/búho"}, Listed(f))
    End Sub

    <Fact>
    Public Sub SaveWritesTheDataFileAndCountsTheTerms()
        Saved("cat/gato", "dog/perro")
        Dim f = Start()
        f.Button3.PerformClick()
        ' The count in the title is singular for one entry: "1 term", not "1 terms".
        Assert.Equal("2 terms in glossary - www.glossary-tool.example", f.Text)
        f.Button2.PerformClick()
        f.Button3.PerformClick()
        Assert.Equal("1 term in glossary - www.glossary-tool.example", f.Text)
        Assert.Equal(Color.White, f.Button3.BackColor)
        Assert.Equal({"dog/perro"}, Listed(Start()))
    End Sub

    <Fact>
    Public Sub SearchEnglish()
        Saved("don't/no", "cat/gato", "dog/perro", "100%/cien por cien", "10/diez")
        Dim f = Start()
        ' The apostrophe and "%" are matched as plain text: "0%" finds only "100%", not "10".
        f.TextBox3.Text = "n't"
        Assert.Equal({"don't/no"}, Listed(f))
        f.TextBox3.Text = "0%"
        Assert.Equal({"100%/cien por cien"}, Listed(f))
    End Sub

    <Fact>
    Public Sub SearchSpanish()
        Saved("cat/gato", "dog/perro")
        Dim f = Start()
        f.TextBox3.Text = "cat"
        f.RadioButton2.Checked = True
        ' Switching the search language clears the search text.
        Assert.Equal("", f.TextBox3.Text)
        f.TextBox3.Text = "per"
        Assert.Equal({"dog/perro"}, Listed(f))
        f.TextBox3.Text = "[a"
        Assert.Empty(Listed(f))
    End Sub

    <Fact>
    Public Sub ExportWritesOneLineAnEntryThatImportsAgain()
        ' The name depends on today's date and the current culture's month abbreviation.
        Dim exported = "glossary_" & Date.Now.ToString("ddMMMyyyy") & ".txt"
        ' With nothing to export, the prompt is followed by a failure box.
        Assert.Equal({"Export Glossary", "EXPORT FAILED"}, Answering(DialogResult.OK, Sub() Start().Button6.PerformClick()))
        Saved("cat/gato", "dog/perro")
        Dim f = Start()
        ' Cancelling the prompt writes no file.
        Answering(DialogResult.Cancel, Sub() f.Button6.PerformClick())
        Assert.False(File.Exists(exported))
        Answering(DialogResult.OK, Sub() f.Button6.PerformClick())
        ' Each entry becomes one id|English|Spanish line, read back as UTF-8.
        Assert.Equal({"1|cat|gato", "2|dog|perro"}, File.ReadAllLines(exported, Text.Encoding.UTF8))
        File.Move(exported, "glossary.txt")
        ' Deleting LOOKUP.data leaves the imported glossary.txt as the only source for the new
        ' form.
        File.Delete("LOOKUP.data")
        f = Start()
        Answering(DialogResult.OK, Sub() f.Button7.PerformClick())
        Assert.Equal({"cat/gato", "dog/perro"}, Listed(f))
    End Sub

    <Fact>
    Public Sub ImportAddsEachLine()
        Dim f = Start()
        Assert.Equal({"Import Glossary", "IMPORT FAILED"}, Answering(DialogResult.OK, Sub() f.Button7.PerformClick()))
        ' The blank line is skipped, and the accented Spanish term must survive the import.
        File.WriteAllLines("glossary.txt", {"1|cat|gato", "", "2|dog|perro", "3|owl|búho"})
        Answering(DialogResult.OK, Sub() f.Button7.PerformClick())
        Assert.Equal(Color.LightSkyBlue, f.Button3.BackColor)
        f.Button3.PerformClick()
        Assert.Equal({"cat/gato", "dog/perro", "owl/búho"}, Listed(Start()))
        ' A line with a fourth field makes the import fail.
        File.WriteAllLines("glossary.txt", {"4|cow|vaca|x"})
        Assert.Equal({"Import Glossary", "IMPORT FAILED"}, Answering(DialogResult.OK, Sub() f.Button7.PerformClick()))
    End Sub

    <Fact>
    Public Sub DeveloperNote()
        Dim f = Start()
        ' Typing "?" into the search box shows a box captioned DEVELOPER.
        Assert.Equal({"DEVELOPER"}, Answering(DialogResult.OK, Sub() f.TextBox3.Text = "?"))
    End Sub

    ' Runs a formatting command on oldglossary.txt and returns the lines of glossary.txt.
    Private Function Format(command As String, ParamArray old As String()) As String()
        File.WriteAllLines("oldglossary.txt", old)
        ' The command is typed into the search box; the result is read from glossary.txt.
        Answering(DialogResult.OK, Sub() Start().TextBox3.Text = command)
        Return File.ReadAllLines("glossary.txt", Text.Encoding.UTF8)
    End Function

    <Fact>
    Public Sub FormatNumbered()
        Assert.Equal({"GLOSSARY FORMATTING", "GLOSSARY FORMATTING FAILED"}, Answering(DialogResult.OK, Sub() Start().TextBox3.Text = "!number"))
        ' Lines are trimmed, blank and whitespace-only lines are dropped, and numbering starts at
        ' 1 without counting them.
        Assert.Equal({"1|cat gato", "2|dog perro"}, Format("!number", "  cat gato ", "", "   ", "dog perro"))
    End Sub

    <Fact>
    Public Sub FormatTabsImports()
        ' Runs of tabs act as one separator, runs of spaces inside a term become one, and each
        ' term is trimmed, so the output imports as two entries.
        Assert.Equal({"1|cat|gato", "2|big dog|perro grande"}, Format("!tabs", "cat" & vbTab & vbTab & "gato", "big   dog " & vbTab & " perro  grande" & vbTab))
        Dim f = Start()
        Answering(DialogResult.OK, Sub() f.Button7.PerformClick())
        Assert.Equal({"cat/gato", "big dog/perro grande"}, Listed(f))
    End Sub

    <Fact>
    Public Sub FormatColons()
        ' Spaced, doubled and trailing colons all reduce to a single "|" between terms.
        Assert.Equal({"1|cat|gato", "2|dog|perro"}, Format("!colon", "cat : gato", "dog::perro:"))
    End Sub
End Class
