Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Activation: shows this machine's MAC address and takes the activation code made for it.
''' </summary>
Public Class Licence

    ''' <summary>
    ''' A code is valid only for the MAC address whose hash it is.
    ''' </summary>
    Public Shared Function IsValid(ByVal code As String, ByVal mac As String) As Boolean
        Dim hash As Byte() = SHA256.Create().ComputeHash(Encoding.UTF8.GetBytes("MultiScale " & mac))
        Return code.Trim.Replace("-", "").ToUpperInvariant = BitConverter.ToString(hash, 0, 10).Replace("-", "")
    End Function

    Private Sub Licence_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        aMac.Text = Konfigurace.FyMacAddr
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If IsValid(aKod.Text, Konfigurace.FyMacAddr) Then
            Konfigurace.setKonf("licKod", aKod.Text.Trim)
            Konfigurace.setKonf("licMac", Konfigurace.FyMacAddr)
            MsgBox("Aplikace byla aktivována. Plná verze platí od příštího spuštění.", MsgBoxStyle.Information, "Aktivace")
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            MsgBox("Neplatný aktivační kód", MsgBoxStyle.Critical, "Aktivace")
        End If
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
