''' <summary>
''' The program's Access database, Data/database.mdb beside the program.
''' </summary>
Public Class database

    Public Shared ReadOnly Property ConnStr As String
        Get
            Return "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Form1.FullPath & "/Data/database.mdb"
        End Get
    End Property

    ''' <summary>
    ''' Runs a statement whose ? take the values in order; an error is shown and gives False.
    ''' </summary>
    Public Shared Function Execute(ByVal sql As String, ByVal ParamArray values As Object()) As Boolean
        Dim con As New System.Data.OleDb.OleDbConnection(ConnStr)
        Dim cmd As New System.Data.OleDb.OleDbCommand(sql, con)
        For Each v As Object In values
            cmd.Parameters.AddWithValue("@p", v)
        Next
        Try
            con.Open()
            cmd.ExecuteNonQuery()
            con.Close()
            con.Dispose()
            Return True
        Catch ex As Exception
            MsgBox(ex.Message & vbCr & vbCr & Environment.StackTrace, MsgBoxStyle.Critical, "Chyba")
            Return False
        End Try
    End Function
End Class
