''' <summary>
''' The glossary's DataSet: one table, Entries, with the columns id, English and Spanish in the
''' order that import fills them. Every column holds text.
''' </summary>
Public Class xmlDataSet
    Inherits DataSet

    Public ReadOnly Property Entries As DataTable

    Public Sub New()
        DataSetName = "xmlDataSet"
        Entries = Tables.Add("Entries")
        Entries.Columns.Add("id")
        Entries.Columns.Add("English")
        Entries.Columns.Add("Spanish")
    End Sub
End Class
