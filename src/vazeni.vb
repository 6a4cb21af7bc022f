Imports System.Data.OleDb
Imports System.Globalization
Imports System.Text.RegularExpressions

''' <summary>
''' The panel of one scale: its name, the weight that it sends on its serial port, and a button that
''' saves the shown weight as a record in vazeni.
''' </summary>
Public Class vazeni

    Private idVahy As Integer
    Private misto As String = ""
    Private vaha As Double
    Private prijato As String = ""

    Public Sub New(ByVal id As Integer)

        ' This call is required by the designer.
        InitializeComponent()

        idVahy = id
        Dim port As String = ""
        Dim con As New OleDbConnection(database.ConnStr)
        Dim cmd As New OleDbCommand("Select nazev, port FROM vahy where id=?", con)
        cmd.Parameters.AddWithValue("@id", id)
        Try
            con.Open()
            Dim dr As OleDbDataReader = cmd.ExecuteReader
            If dr.Read Then
                misto = dr.GetValue(0).ToString
                port = dr.GetValue(1).ToString
            End If
            dr.Close()
            con.Close()
            con.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message & vbCr & vbCr & Environment.StackTrace, MsgBoxStyle.Critical, "Chyba")
        End Try
        lNazev.Text = misto
        lPort.Text = port

        ' The scale sends 9600 baud, 8 data bits, no parity, one stop bit.
        Try
            SerialPort1.PortName = port
            SerialPort1.BaudRate = 9600
            SerialPort1.DataBits = 8
            SerialPort1.Parity = IO.Ports.Parity.None
            SerialPort1.StopBits = IO.Ports.StopBits.One
            SerialPort1.Open()
            Timer1.Start()
        Catch ex As Exception
            lPort.Text = "Port " & port & " nelze otevřít: " & ex.Message
            lPort.ForeColor = Color.DarkRed
        End Try
    End Sub

    ''' <summary>
    ''' Reads what the scale sent; the last whole line, a number and its unit, is the weight shown.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Try
            prijato &= SerialPort1.ReadExisting
        Catch ex As Exception
            lPort.Text = ex.Message
            Return
        End Try
        Dim radky As String() = prijato.Split(New Char() {vbCr(0), vbLf(0)})
        ' The last piece is a line not yet ended; it waits for the next tick.
        prijato = radky(radky.Length - 1)
        For i As Integer = radky.Length - 2 To 0 Step -1
            Dim m As Match = Regex.Match(radky(i), "([-+]?\d+(?:[.,]\d+)?)\s*(\S*)")
            If m.Success Then
                vaha = Double.Parse(m.Groups(1).Value.Replace(",", "."), CultureInfo.InvariantCulture)
                lVaha.Text = vaha.ToString & " " & m.Groups(2).Value
                Button1.Enabled = True
                Exit For
            End If
        Next
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If database.Execute("INSERT INTO vazeni (idvahy, misto, datum, cas, vaha) VALUES (?, ?, ?, ?, ?)", idVahy, misto, Today, Now, vaha) Then
            lPort.Text = "Uloženo " & Now.ToLongTimeString & ": " & vaha.ToString
        End If
    End Sub
End Class
