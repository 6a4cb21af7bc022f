' Stand-in for System.Data.OleDb. Mono's OleDb throws "OleDb is not implemented" and the Jet engine
' can't be had here, so these few classes hand the work on to SQLite (Mono.Data.Sqlite). The file that
' the connection string's Data Source names is opened as an SQLite database; the program's SQL is taken
' as Jet takes it: ? parameters bound by position, Access date literals such as #2024-3-5# compared
' with the dates that parameters stored. Only the members that the program calls are here.
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Enum OleDbType
        [Date] = 7
    End Enum

    Public Class OleDbConnection
        Implements IDisposable

        Friend ReadOnly Connection As SqliteConnection

        Public Sub New(ByVal connectionString As String)
            Dim file As String = Regex.Match(connectionString, "Data Source=([^;]*)", RegexOptions.IgnoreCase).Groups(1).Value
            ' Jet opens only an existing database; SQLite would make an empty one.
            Connection = New SqliteConnection("Data Source=" & file & ";FailIfMissing=True")
        End Sub

        Public Sub Open()
            Connection.Open()
        End Sub

        Public Sub Close()
            Connection.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Connection.Dispose()
        End Sub
    End Class

    Public Class OleDbParameter
        Public Property Value As Object
    End Class

    Public Class OleDbParameterCollection
        Friend ReadOnly Items As New List(Of OleDbParameter)

        Public Function Add(ByVal name As String, ByVal type As OleDbType) As OleDbParameter
            Dim p As New OleDbParameter
            Items.Add(p)
            Return p
        End Function

        Public Function AddWithValue(ByVal name As String, ByVal value As Object) As OleDbParameter
            Dim p As OleDbParameter = Add(name, Nothing)
            p.Value = value
            Return p
        End Function
    End Class

    Public Class OleDbCommand
        ' Dates are kept as text in this form, so that they sort and compare as dates.
        Private Const DateFormat As String = "yyyy-MM-dd HH:mm:ss"
        Private ReadOnly cmdText As String
        Private ReadOnly con As OleDbConnection
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            Me.cmdText = cmdText
            con = connection
        End Sub

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(Prepare().ExecuteReader())
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return Prepare().ExecuteNonQuery()
        End Function

        Public Function ExecuteScalar() As Object
            Return Prepare().ExecuteScalar()
        End Function

        Private Function Prepare() As SqliteCommand
            Dim sql As String = Regex.Replace(cmdText, "#([^#']+)#", Function(m) "'" & Date.Parse(m.Groups(1).Value, CultureInfo.InvariantCulture).ToString(DateFormat, CultureInfo.InvariantCulture) & "'")
            Dim cmd As New SqliteCommand(sql, con.Connection)
            For Each p As OleDbParameter In Parameters.Items
                If TypeOf p.Value Is Date Then
                    cmd.Parameters.Add(New SqliteParameter With {.Value = CDate(p.Value).ToString(DateFormat, CultureInfo.InvariantCulture)})
                Else
                    cmd.Parameters.Add(New SqliteParameter With {.Value = p.Value})
                End If
            Next
            Return cmd
        End Function
    End Class

    Public Class OleDbDataReader
        Private ReadOnly reader As SqliteDataReader

        Friend Sub New(ByVal reader As SqliteDataReader)
            Me.reader = reader
        End Sub

        Public Function Read() As Boolean
            Return reader.Read()
        End Function

        Public Function IsDBNull(ByVal i As Integer) As Boolean
            Return reader.IsDBNull(i)
        End Function

        Public Function GetInt32(ByVal i As Integer) As Integer
            Return reader.GetInt32(i)
        End Function

        Public Function GetString(ByVal i As Integer) As String
            Return reader.GetString(i)
        End Function

        Public Function GetDateTime(ByVal i As Integer) As Date
            Return reader.GetDateTime(i)
        End Function

        Public Function GetDouble(ByVal i As Integer) As Double
            Return reader.GetDouble(i)
        End Function

        Public Function GetValue(ByVal i As Integer) As Object
            Return reader.GetValue(i)
        End Function

        Public Sub Close()
            reader.Close()
        End Sub
    End Class
End Namespace
