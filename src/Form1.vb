' Main window that lays out one vazeni control per scale and opens the program's modal dialogs
' from its menu. On load, the shared Konfigurace values decide whether an expired trial closes the
' form, and they fill the status strip before LoadVahy reads the scale ids from the database.
' Closing a scale dialog calls LoadVahy again so the panel matches the table. Every close passes
' through FormClosing, where CloseDialog decides whether the user is asked first.
Imports System.Drawing.Drawing2D
Imports System.Data.OleDb

Public Class Form1
    Public Shared FullPath As String = Application.StartupPath
    ''' <summary>
    ''' True makes FormClosing ask for confirmation; it is set to False before a programmatic Close
    ''' so the form exits without asking.
    ''' </summary>
    Public CloseDialog As Boolean = True
    ''' <summary>
    ''' Yes disposes the form and ends the process at once with End, No cancels the close; with
    ''' CloseDialog False it ends without asking.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If CloseDialog = True Then
            If MsgBox("Opravdu ukončit aplikaci ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Konec") = MsgBoxResult.Yes Then
                Dispose()
                End
            Else
                e.Cancel = True
            End If
        Else
            Dispose()
            End
        End If
    End Sub
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim konf As New Konfigurace
        If Konfigurace.isTrial = True Then
            ' Remaining days are TrialPeriod minus TrialDays, e.g. 30 - 30 = 0 is below 1 and
            ' expires, while 30 - 29 = 1 still runs.
            If (Konfigurace.TrialPeriod - Konfigurace.TrialDays) < 1 Then
                TSVersion.Text = "Trial verze vypršela."
                MsgBox("Vaše trial verze vypršela", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "TRIAL")
                CloseDialog = False
                ' Because CloseDialog is now False, FormClosing skips the question and ends the
                ' process.
                Close()
            End If
        Else
            If Konfigurace.FyMacAddr = Konfigurace.MacAddr Then

            End If
        End If
        If Konfigurace.isTrial = True Then
            TSVersion.Text = "Trial verze zbývá : " & Konfigurace.TrialPeriod - Konfigurace.TrialDays
        Else
            TSVersion.Text = "Plná verze"
        End If
        TSAdapter.Text = "Mac adresa: " & Konfigurace.FyMacAddr
        TSVer.Text = "Verze: " & Application.ProductVersion
        ' The stored value "A" under runMax starts the window maximized.
        If Konfigurace.getKonf("runMax") = "A" Then
            Me.WindowState = FormWindowState.Maximized
        End If
        LoadVahy(False)
    End Sub
    ''' <summary>
    ''' Ids of the scales now on the panel; its Count also gives the next free horizontal slot.
    ''' </summary>
    Dim vahy As New ArrayList

    ''' <summary>
    ''' With reload True the panel and id list are emptied first, then one vazeni per non-null id in
    ''' vahy is added left to right.
    ''' </summary>
    Private Sub LoadVahy(ByVal reload As Boolean)
        If reload Then
            If Panel1.Controls.Count > 0 Then
                ' Disposing control 0 takes it off the panel and shifts the rest down, so doing it
                ' Count times (bound read once) clears the panel and frees each scale's port and timer.
                For i As Integer = 0 To Panel1.Controls.Count - 1
                    Panel1.Controls(0).Dispose()
                Next
            End If
            vahy = New ArrayList
        End If
        Dim con As New OleDbConnection(database.ConnStr)
        Dim comm As New OleDb.OleDbCommand("Select id FROM vahy", con)
        Try
            con.Open()
            Try
                Dim reader As OleDb.OleDbDataReader
                reader = comm.ExecuteReader
                While reader.Read
                    ' Rows with a null id are skipped and take no slot.
                    If Not reader.IsDBNull(0) Then
                        Dim val As New vazeni(reader.GetInt32(0))
                        val.Top = 0
                        ' Count is read before the Add, so with controls 200 wide the third scale
                        ' gets Left 400.
                        val.Left = val.Width * vahy.Count
                        vahy.Add(reader.GetInt32(0))
                        Panel1.Controls.Add(val)
                    End If
                End While
                reader.Close()
            Catch ex As Exception
                MsgBox(ex.Message & vbCr & vbCr & ex.StackTrace, MsgBoxStyle.Critical, "Chyba")
            End Try
            con.Close()
            con.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message & vbCr & vbCr & ex.StackTrace, MsgBoxStyle.Critical, "Chyba")

        End Try
    End Sub

    Private Sub Form1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' Semi-transparent colors give a faint gradient over the whole client area on every paint.
        Dim color1 As Color = Color.FromArgb(80, Color.Teal)
        Dim color2 As Color = Color.FromArgb(40, Color.PowderBlue)
        Dim myBrush As New LinearGradientBrush(ClientRectangle, color1, color2, LinearGradientMode.BackwardDiagonal)
        e.Graphics.FillRectangle(myBrush, ClientRectangle)
        myBrush.Dispose()
    End Sub

    Private Sub VáhyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VáhyToolStripMenuItem.Click
        Dim v As New Vahy
        v.ShowDialog()
        ' Rebuilds the panel after the dialog closes so added or removed scales appear.
        LoadVahy(True)
    End Sub

    Private Sub AplikaceToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AplikaceToolStripMenuItem1.Click
        Dim apl As New SetUp
        apl.ShowDialog()
    End Sub

    Private Sub OAplikaciToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OAplikaciToolStripMenuItem.Click
        Dim abbox As New AboutBox1
        abbox.ShowDialog()
    End Sub

    Private Sub KonecToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KonecToolStripMenuItem.Click
        ' Same question as FormClosing, but here the app ends through Application.Exit instead of
        ' End.
        If MsgBox("Opravdu ukončit aplikaci ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Konec") = MsgBoxResult.Yes Then
            Dispose()
            Application.Exit()
        End If
    End Sub

    Private Sub AktivaceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AktivaceToolStripMenuItem.Click
        Dim lic As New Licence
        lic.ShowDialog()
    End Sub

    Private Sub EditaceProtokolůToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditaceProtokolůToolStripMenuItem.Click
        Dim protoko As New protokoly
        protoko.ShowDialog()
    End Sub

    Private Sub PřehledProtokolůToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PřehledProtokolůToolStripMenuItem.Click
        Dim p As New protoPreh
        p.ShowDialog()
    End Sub

    Private Sub MazáníProtokolůToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MazáníProtokolůToolStripMenuItem.Click
        Dim p As New mazani
        p.ShowDialog()
        p.Dispose()
    End Sub
End Class
