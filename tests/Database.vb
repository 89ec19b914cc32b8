Imports System.IO
Imports Mono.Data.Sqlite

<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

' Each test runs in a new folder holding a database made from the shipped schema, where the
' program's connection string finds it.
Module Database

    Sub Create(ByVal ParamArray statements() As String)
        Dim folder As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Directory.SetCurrentDirectory(folder)
        Execute(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "schema.sql")))
        For Each statement As String In statements
            Execute(statement)
        Next
    End Sub

    Function Execute(ByVal sql As String) As Object
        Using connection As New SqliteConnection("Data Source=StrataFrameSample.db"), command As New SqliteCommand(sql, connection)
            connection.Open()
            Return command.ExecuteScalar()
        End Using
    End Function

End Module
