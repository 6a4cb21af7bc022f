''' <summary>
''' The program's settings: start maximized (runMax A or N).
''' </summary>
Public Class SetUp

    Private Sub SetUp_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Only the exact text "A" checks the box; a missing name or any other value leaves it
        ' unchecked.
        runMax.Checked = Konfigurace.getKonf("runMax") = "A"
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' setKonf writes to the table at once, so the choice is stored before the dialog closes.
        Konfigurace.setKonf("runMax", If(runMax.Checked, "A", "N"))
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
