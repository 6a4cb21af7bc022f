' Deletes every row of the vazeni table dated on or before the picked date, after the user
' confirms and those rows are saved to a semicolon-separated text file in the Data folder. The
' rows are read, the file is written and only then are the rows deleted, with the read and the
' delete on separate connections. Errors are shown in a message box. Cancel closes without
' touching data.
Imports System.Data.OleDb

Public Class mazani

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        If MsgBox("OPRAVDU SMAZAT DATA? TATO AKCE NENÁVRATNĚ DATA ODSTRANÍ!", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Opravdu smazat?").Equals(MsgBoxResult.Yes) Then
            ' The time part is dropped, and both queries bind this same value, so the delete
            ' matches the rows that were backed up.
            Dim datum As Date = DateTimePicker1.Value.Date
            Dim sql As String = "select * from vazeni where datum<=?"
            Dim cn As New OleDbConnection(database.ConnStr)
            Dim cmd As New OleDbCommand(sql, cn)
            cmd.Parameters.Add("@datum", OleDbType.Date).Value = datum
            Dim dr As OleDbDataReader

            Dim backup As String = ""
            Try
                cn.Open()
                Try
                    dr = cmd.ExecuteReader
                    Do While dr.Read
                        ' Columns are read by position 2 to 6. A null value there makes the typed
                        ' getter throw, which aborts the whole operation. Carriage returns in
                        ' column 6 become spaces so each row stays on one line.
                        backup &= dr.GetString(2) & ";" & dr.GetDateTime(3).ToShortDateString & ";" & dr.GetDateTime(4).ToLongTimeString & ";" & dr.GetDouble(5) & ";" & dr.GetValue(6).ToString.Replace(vbCr, " ") & vbNewLine
                    Loop
                    dr.Close()
                Catch ex As Exception
                    MsgBox(ex.Message & vbCr & vbCr & Environment.StackTrace, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, "Chyba")
                    ' Without the whole backup nothing is written or deleted, and the dialog stays open.
                    cn.Dispose()
                    Return
                End Try
                cn.Close()
                cn.Dispose()

                ' The name parts are not zero-padded, so hour 9, minute 7, second 3 give "-973".
                ' An error here skips the delete.
                Dim fs As New System.IO.StreamWriter(Form1.FullPath & "/Data/backup_" & Now.Year & Now.Month & Now.Day & "-" & Now.Hour & Now.Minute & Now.Second & ".txt")
                fs.Write(backup)
                fs.Close()

                sql = "delete from vazeni where datum<=?"
                cn = New OleDbConnection(database.ConnStr)
                cmd = New OleDbCommand(sql, cn)
                cmd.Parameters.Add("@datum", OleDbType.Date).Value = datum
                Try
                    cn.Open()
                    Try
                        ' An error here still ends the dialog with OK.
                        cmd.ExecuteScalar()
                    Catch ex As Exception
                        MsgBox(ex.Message & vbCr & vbCr & Environment.StackTrace, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, "Chyba")
                    End Try
                    cn.Close()
                    cn.Dispose()
                Catch ex As Exception
                    MsgBox(ex.Message & vbCr & vbCr & Environment.StackTrace, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, "Chyba")
                End Try
            Catch ex As Exception
                MsgBox(ex.Message & vbCr & vbCr & Environment.StackTrace, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, "Chyba")
            End Try

            ' OK is returned even after an error message, but not when the backup could not be read.
            DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
