Imports Mono.Data.Sqlite

''' <summary>
''' A fresh folder for the program: Data/database.mdb made from the program's schema, with
''' Form1.FullPath and the working directory pointed at it.
''' </summary>
Public Module Db
    ' The form in which the program's database keeps dates.
    Public Const DateFormat As String = "yyyy-MM-dd HH:mm:ss"

    Public Function Fresh() As String
        Dim dir As String = Path.Combine(Path.GetTempPath, "multiscale-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Path.Combine(dir, "Data"))
        Form1.FullPath = dir
        Environment.CurrentDirectory = dir
        Sql(File.ReadAllText(Path.Combine(TestContext.CurrentContext.TestDirectory, "Data", "schema.sql")))
        Return dir
    End Function

    ''' <summary>Runs a statement on the program's database; ? takes the values in order.</summary>
    Public Function Sql(ByVal query As String, ByVal ParamArray values As Object()) As Object
        Using con As New SqliteConnection("Data Source=" & Form1.FullPath & "/Data/database.mdb")
            con.Open()
            Dim cmd As New SqliteCommand(query, con)
            For Each v In values
                cmd.Parameters.Add(New SqliteParameter With {.Value = If(TypeOf v Is Date, CDate(v).ToString(DateFormat), v)})
            Next
            Return cmd.ExecuteScalar
        End Using
    End Function

    Public Sub Record(ByVal misto As String, ByVal datum As Date, ByVal vaha As Double)
        Sql("INSERT INTO vazeni (idvahy, misto, datum, cas, vaha) VALUES (1, ?, ?, ?, ?)", misto, datum.Date, datum, vaha)
    End Sub
End Module
