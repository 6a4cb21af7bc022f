' Loads one weighing record from the vazeni table into the form's fields at construction, then
' lets the user save a changed note only. PuvID keeps the loaded id, and the save handler reuses
' it in its WHERE clause. Save sets DialogResult to OK and the cancel button sets it to Cancel.
Imports System.Data.OleDb
Imports System.Environment

Public Class protoedit


    Public Sub New(Optional ByVal idProto As Integer = -1)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If idProto = -1 Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If
        '----NACTENI DAT-------
        Dim Con As OleDbConnection = New OleDbConnection(database.ConnStr)
        Dim cmd As OleDbCommand = New OleDbCommand("Select * FROM vazeni where id=" & idProto & "", Con)
        Try
            Dim dr As OleDbDataReader
            Con.Open()
            Try

                dr = cmd.ExecuteReader()
                ' Only the first matching row is used; if no row matches, the fields are left
                ' unchanged.
                If dr.Read Then
                    PuvID.Text = dr.GetInt32(0).ToString
                    aMisto.Text = dr.GetString(2)
                    aDatum.Text = dr.GetDateTime(3).ToShortDateString()
                    aCas.Text = dr.GetDateTime(4).ToLongTimeString()
                    ' The "N" format gives two decimals with group separators, e.g. 1234.5 becomes
                    ' 1,234.50 under an English culture.
                    aVaha.Text = dr.GetDouble(5).ToString("N")
                    ' GetValue with ToString turns a database null note into an empty string,
                    ' where GetString would throw.
                    aPozn.Text = dr.GetValue(6).ToString
                End If
                dr.Close()

            Catch ex As Exception
                ' StackTrace resolves to Environment.StackTrace through the import, so this shows
                ' the current call stack, not the exception's.
                MsgBox(ex.Message & vbCr & vbCr & StackTrace, vbCritical, "Chyba")
            End Try
            Con.Close()
            Con.Dispose()
        Catch Err As Exception

            MsgBox(Err.Message & vbCr & vbCr & StackTrace, vbCritical, "Chyba")
        End Try

    End Sub
    Private Sub protoedit_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim command As String = "UPDATE vazeni SET pozn=? WHERE id=?"

        ' Declared outside Try, so that a failed update still releases the connection.
        Dim dbcon As OleDbConnection = Nothing
        Try
            Dim dbcmd As OleDbCommand
            dbcon = New OleDbConnection(database.ConnStr)
            dbcmd = New OleDbCommand(command, dbcon)
            ' OleDb binds ? placeholders by position, so pozn must be added before id.
            dbcmd.Parameters.AddWithValue("@pozn", aPozn.Text)
            ' If no row was loaded, PuvID is empty, CInt throws, and DialogResult stays unset.
            dbcmd.Parameters.AddWithValue("@id", CInt(PuvID.Text))
            dbcon.Open()
            dbcmd.ExecuteNonQuery()
            dbcon.Close()
            dbcon.Dispose()
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch Err As Exception
            MsgBox(Err.Message & vbCr & vbCr & StackTrace, vbCritical, "Chyba")
            If dbcon IsNot Nothing Then dbcon.Dispose()
        End Try
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
