Imports System.Data.OleDb

''' <summary>
''' The scales: lists them with their ports, adds one and removes the selected one.
''' </summary>
Public Class Vahy

    Private Sub Vahy_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The list offers the serial ports present when the dialog opens. Button1 stores
        ' aPort.Text, so whatever text the box holds is saved, whether listed or not.
        aPort.Items.AddRange(IO.Ports.SerialPort.GetPortNames)
        LoadData()
    End Sub

    ''' <summary>
    ''' Rebuilds the list from table vahy, ordered by id. Each item's Text is the row id, which
    ''' Button2 parses back to delete the row.
    ''' </summary>
    Private Sub LoadData()
        Dim con As New OleDbConnection(database.ConnStr)
        Dim cmd As New OleDbCommand("Select id, nazev, port FROM vahy order by id", con)
        Try
            con.Open()
            Dim dr As OleDbDataReader = cmd.ExecuteReader
            ' The list is cleared only after the query has run, so a failed open or query leaves
            ' the old items showing.
            ListView1.Items.Clear()
            While dr.Read
                ListView1.Items.Add(New ListViewItem({dr.GetInt32(0).ToString, dr.GetValue(1).ToString, dr.GetValue(2).ToString}))
            End While
            dr.Close()
            con.Close()
            con.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message & vbCr & vbCr & Environment.StackTrace, MsgBoxStyle.Critical, "Chyba")
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If aNazev.Text.Trim = "" Then
            MsgBox("Zadejte název váhy", MsgBoxStyle.Information, "Váhy")
            Return
        End If
        ' The result is not checked: on failure Execute has already shown the error, and the
        ' reload shows the list unchanged.
        database.Execute("INSERT INTO vahy (nazev, port) VALUES (?, ?)", aNazev.Text.Trim, aPort.Text.Trim)
        LoadData()
        aNazev.Text = ""
        aPort.Text = ""
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If ListView1.SelectedItems.Count > 0 Then
            ' Only the first selected item is deleted, located by the id in its Text.
            database.Execute("DELETE FROM vahy WHERE id=?", CInt(ListView1.SelectedItems(0).Text))
            LoadData()
        Else
            MsgBox("Vyberte položku ze seznamu", MsgBoxStyle.Information, "Váhy")
        End If
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' The dialog returns OK however it was used, even when nothing changed.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
