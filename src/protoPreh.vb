''' <summary>
''' Loads the weighing records from the vazeni table that fall between two picked dates, shows them,
''' and lets them be saved to a file. Button2 calls SetEna(False) and starts BackgroundWorker1. Its
''' DoWork handler queries the database and fills two shared fields: csvData, with one
''' semicolon-separated line per record, and txtData, a fixed-width listing. RunWorkerCompleted
''' shows txtData and re-enables the controls. Button1 writes csvData, so it saves the last
''' completed load, or an empty file before any load.
''' </summary>
Public Class protoPreh

    Private csvData As String = ""
    Private txtData As String = ""

    Private Sub protoPreh_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Disabling Button2 during a load also stops a second RunWorkerAsync call on a worker that is
    ''' still busy, which would throw.
    ''' </summary>
    Private Sub SetEna(ByVal enabled As Boolean)
        Button1.Enabled = enabled
        Button2.Enabled = enabled
        Button4.Enabled = enabled
        datDo.Enabled = enabled
        datOd.Enabled = enabled
        nacitam.Visible = Not enabled
    End Sub


    Private Sub protoPreh_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        ' The alpha values 80 and 40 let the form background show through the teal-to-powder-blue
        ' diagonal tint.
        Dim lgb As New System.Drawing.Drawing2D.LinearGradientBrush(Me.ClientRectangle, _
            Color.FromArgb(80, Color.Teal), Color.FromArgb(40, Color.PowderBlue), System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal)
        e.Graphics.FillRectangle(lgb, Me.ClientRectangle)
        lgb.Dispose()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        SetEna(False)
        BackgroundWorker1.RunWorkerAsync()
    End Sub

    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork

        Dim strDatumOd As String = ""
        Dim strDatumDo As String = ""
        Dim mySql As String = ""
        ' The parts are not zero-padded, so month 3 gives "-3-". The result goes between # marks
        ' as a year-month-day date literal.
        strDatumOd = datOd.Value.Year & "-" & datOd.Value.Month & "-" & datOd.Value.Day
        strDatumDo = datDo.Value.Year & "-" & datDo.Value.Month & "-" & datDo.Value.Day
        mySql = "select * from vazeni where datum>=#" & strDatumOd & "# and datum<=#" & strDatumDo & "#"
        Dim myConnection As New OleDb.OleDbConnection(database.ConnStr)
        Dim myCommand As New OleDb.OleDbCommand(mySql, myConnection)
        ' Clearing both fields makes each load replace the previous result rather than add to it.
        csvData = ""
        txtData = ""
        Try
            myConnection.Open()
            Try
                Dim dataReader As OleDb.OleDbDataReader
                dataReader = myCommand.ExecuteReader
                While dataReader.Read
                    ' Columns are read by position: 2 as text, 3 as a date, 4 as a time, 5 as a
                    ' double, and 6 as any value. Carriage returns in column 6 become spaces.
                    csvData &= dataReader.GetString(2) & ";" & dataReader.GetDateTime(3).ToShortDateString & ";" & dataReader.GetDateTime(4).ToLongTimeString & ";" & _
                        dataReader.GetDouble(5) & ";" & dataReader.GetValue(6).ToString.Replace(vbCr, " ") & vbCrLf
                    ' The name is padded and then cut to exactly 30 characters. The number is
                    ' right-aligned in 12 characters. Column 6 goes on its own line, followed by a
                    ' 60-underscore separator.
                    txtData &= dataReader.GetString(2).PadRight(30).Substring(0, 30) & " " & dataReader.GetDateTime(3).ToShortDateString.PadRight(10) & " " & dataReader.GetDateTime(4).ToLongTimeString.PadRight(8) & " " & _
                        dataReader.GetDouble(5).ToString("N").PadLeft(12) & vbCrLf & dataReader.GetValue(6).ToString & vbCrLf & "_".PadRight(60, "_"c) & vbCrLf
                End While
                dataReader.Close()
            Catch ex As Exception
                MsgBox(ex.Message & vbCr & vbCr & Environment.StackTrace, MsgBoxStyle.Critical, "Chyba")
            End Try
            myConnection.Close()
            myConnection.Dispose()
        Catch exc As Exception
            MsgBox(exc.Message & vbCr & vbCr & Environment.StackTrace, MsgBoxStyle.Critical, "Chyba")
        End Try
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        RichTextBox1.Text = txtData
        SetEna(True)
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim myFileDialog As SaveFileDialog
        myFileDialog = New SaveFileDialog()
        myFileDialog.Title = "Export"
        myFileDialog.Filter = "TXT Files | *.txt"
        myFileDialog.DefaultExt = "txt"
        If myFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim myStream As System.IO.Stream
            ' Closing the writer afterwards also closes this stream.
            myStream = myFileDialog.OpenFile
            Dim myWriter As New System.IO.StreamWriter(myStream)
            myWriter.Write(csvData)
            myWriter.Flush()
            myWriter.Close()
        End If
        myFileDialog.Dispose()
    End Sub
End Class
