''' <summary>
''' Lists the rows of the vazeni table, newest id first, in ListView1 and opens protoedit for the
''' selected row. LoadData fills the list on load and runs again after each protoedit dialog closes.
''' The first column of every list item holds the row id as text, which is what the double-click
''' handler and Button1 pass to protoedit. Button4 ends the dialog with OK, and Paint draws a
''' translucent gradient background.
''' </summary>
Public Class protokoly

    Private Sub protokoly_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadData()
    End Sub

    Private Sub LoadData()
        Dim conn As New OleDb.OleDbConnection(database.ConnStr)
        ' Select * ties the ordinal reads below to the table's column order; column 1 is never
        ' read.
        Dim cmd As New OleDb.OleDbCommand("Select * FROM vazeni order by id desc", conn)

        Dim dataR As OleDb.OleDbDataReader
        Try
            conn.Open()
            Try
                dataR = cmd.ExecuteReader
                ListView1.Items.Clear()
                ' Repainting is suspended while rows are added and resumes at EndUpdate, in either
                ' the normal path or the Catch.
                ListView1.BeginUpdate()
                Dim id, misto, datum, cas, vaha, pozn As String
                Do While dataR.Read()
                    id = dataR.GetInt32(0)
                    misto = dataR.GetString(2)
                    datum = dataR.GetDateTime(3).ToShortDateString()
                    cas = dataR.GetDateTime(4).ToLongTimeString()
                    ' The "N" format uses the current culture with two decimals, so 1234.5 shows
                    ' as 1,234.50 under en-US.
                    vaha = dataR.GetDouble(5).ToString("N")
                    ' GetValue accepts a null note, where the typed getters above would throw on
                    ' one.
                    pozn = dataR.GetValue(6).ToString()

                    ListView1.Items.Add(New ListViewItem({id, misto, datum, cas, vaha, pozn}))
                Loop
                ListView1.EndUpdate()
                dataR.Close()
            Catch ex As Exception
                ' Read errors land here, so the connection below is still closed and the list
                ' repaints again.
                ListView1.EndUpdate()
                MsgBox(ex.Message & vbCr & vbCr & System.Environment.StackTrace, MsgBoxStyle.Critical, "Chyba")
            End Try
            conn.Close()
            conn.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message & vbCr & vbCr & System.Environment.StackTrace, MsgBoxStyle.Critical, "Chyba")
        End Try
    End Sub

    Private Sub protokoly_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' Alpha values 80 and 40 keep both gradient colours translucent over the whole client
        ' area.
        Dim brush As New System.Drawing.Drawing2D.LinearGradientBrush(ClientRectangle, Color.FromArgb(80, Color.Teal), Color.FromArgb(40, Color.PowderBlue), System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal)
        e.Graphics.FillRectangle(brush, ClientRectangle)
        brush.Dispose()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' On a form shown with ShowDialog, setting DialogResult closes it and returns OK to the
        ' caller.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub ListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        If (ListView1.SelectedItems.Count > 0) Then
            Dim cP As String
            ' SubItems(0) is the id column written by LoadData.
            cP = ListView1.Items(ListView1.SelectedItems.Item(0).Index).SubItems(0).Text
            Dim frm As New protoedit(cP)
            Call frm.ShowDialog()
            frm.Dispose()
            ' The whole list is rebuilt so changes made in the dialog appear.
            LoadData()
        Else
            MsgBox("Vyberte položku ze seznamu", MsgBoxStyle.Information, "Oprava")
        End If
       
    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If (ListView1.SelectedItems.Count > 0) Then
            Dim cP As String
            cP = ListView1.Items(ListView1.SelectedItems.Item(0).Index).SubItems(0).Text
            Dim frm As New protoedit(cP)
            Call frm.ShowDialog()
            frm.Dispose()
            LoadData()
        Else
            MsgBox("Vyberte položku ze seznamu", MsgBoxStyle.Information, "Oprava")
        End If
    End Sub
End Class
