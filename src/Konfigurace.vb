Imports System.Data.OleDb
Imports System.Globalization
Imports System.Net.NetworkInformation

''' <summary>
''' The program's settings, read from table konfigurace at start, and the state of the trial and
''' of the activation.
''' </summary>
Public Class Konfigurace

    ''' <summary>
    ''' TrialPeriod is a length in days, while TrialDays below holds the days that have passed since
    ''' the stored trial start.
    ''' </summary>
    Public Const TrialPeriod As Integer = 30
    Public Shared TrialDays As Integer
    Public Shared isTrial As Boolean = True
    Public Shared FyMacAddr As String = ""
    Public Shared MacAddr As String = ""
    ''' <summary>
    ''' An in-memory copy of table konfigurace, mapping each name to its value as text. getKonf
    ''' reads only this copy, so a row written to the table by other code is not seen until a new
    ''' Konfigurace is constructed.
    ''' </summary>
    Private Shared konf As New Dictionary(Of String, String)

    Public Sub New()
        konf = New Dictionary(Of String, String)
        Dim con As New OleDbConnection(database.ConnStr)
        Dim comm As New OleDbCommand("Select nazev, hodnota FROM konfigurace", con)
        Try
            con.Open()
            Dim reader As OleDbDataReader = comm.ExecuteReader
            While reader.Read
                ' A repeated name keeps the value of the last row read. GetValue(...).ToString
                ' gives an empty string for a database null, the same answer getKonf gives for a
                ' missing name.
                konf(reader.GetString(0)) = reader.GetValue(1).ToString
            End While
            reader.Close()
            con.Close()
            con.Dispose()
        Catch ex As Exception
            ' If reading fails, the dictionary may be empty or only partly filled, and getKonf
            ' returns "" for every name it did not get.
            MsgBox(ex.Message & vbCr & vbCr & Environment.StackTrace, MsgBoxStyle.Critical, "Chyba")
        End Try

        ' Takes the first adapter, in the order GetAllNetworkInterfaces returns them, whose
        ' address has at least one non-zero byte. BitConverter writes it as dash-separated hex
        ' pairs, so the bytes 00 1A give "00-1A".
        For Each adapter As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces
            Dim mac As Byte() = adapter.GetPhysicalAddress.GetAddressBytes
            If mac.Length > 0 AndAlso Array.Exists(mac, Function(b) b <> 0) Then
                FyMacAddr = BitConverter.ToString(mac)
                Exit For
            End If
        Next

        ' The trial counts from the first start, whose date is stored then.
        If getKonf("trialStart") = "" Then
            setKonf("trialStart", Today.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture))
        End If
        ' The count is in whole days: a start stored four days ago gives 4, and the first start
        ' gives 0.
        TrialDays = (Today - Date.ParseExact(getKonf("trialStart"), "yyyy-MM-dd", CultureInfo.InvariantCulture)).Days
        MacAddr = getKonf("licMac")
        ' The program is the full version only when the stored MAC equals this machine's first MAC
        ' and the stored code is valid for that MAC. A database copied to a machine with another
        ' address therefore stays in trial.
        isTrial = Not (MacAddr = FyMacAddr AndAlso Licence.IsValid(getKonf("licKod"), MacAddr))
    End Sub

    Public Shared Function getKonf(ByVal name As String) As String
        If konf.ContainsKey(name) Then
            Return konf(name)
        End If
        Return ""
    End Function

    ''' <summary>
    ''' The row is replaced by a delete followed by an insert, each on its own connection. The
    ''' cached value changes only when both report success, so after any failure getKonf keeps the
    ''' old value.
    ''' </summary>
    Public Shared Sub setKonf(ByVal name As String, ByVal value As String)
        If database.Execute("DELETE FROM konfigurace WHERE nazev=?", name) AndAlso
           database.Execute("INSERT INTO konfigurace (nazev, hodnota) VALUES (?, ?)", name, value) Then
            konf(name) = value
        End If
    End Sub
End Class
