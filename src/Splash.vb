Imports System.IO
Public NotInheritable Class Splash

    Private Sub Splash_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The database is looked for beside the program, where database.ConnStr opens it.
        If Not System.IO.File.Exists(Form1.FullPath & "/Data/database.mdb") Then
            MsgBox("Databáze nebyla nalezena! Kontaktujte servis.", MsgBoxStyle.Critical, "Chyba")
            ' Application.Exit from the splash thread leaves the main form to start; End stops the program.
            End
        End If
    End Sub

End Class
