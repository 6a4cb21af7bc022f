''' <summary>
''' The program's Access database, Data/database.mdb beside the program.
''' </summary>
Public Class database

    Public Shared ReadOnly Property ConnStr As String
        Get
            Return "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Form1.FullPath & "/Data/database.mdb"
        End Get
    End Property
End Class
