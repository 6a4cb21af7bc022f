''' <summary>
''' Nastavení → Aktivace and Aplikace → O aplikaci.
''' </summary>
<TestFixture>
Public Class SettingsTests

    <Test>
    Public Sub AktivaceRefusesWrongAndEmptyCodes()
        Fresh()
        Dim konf As New Konfigurace
        Dim mac As String = ""
        Dim ui As New Ui
        ' The steps run in order on a second thread while ShowDialog below blocks the test thread,
        ' so they must be queued first: a wrong code, its message box, an empty code, its message
        ' box, then Button4 to leave the dialog.
        ui.Start(Ui.On(Of Licence)(Function(l)
                                        ' The address Licence shows is kept and compared with
                                        ' Konfigurace.FyMacAddr once the dialog has closed.
                                        mac = l.aMac.Text
                                        l.aKod.Text = "0123-4567-89AB-CDEF-0123"
                                        Ui.Click(l.Button1)
                                        Return True
                                    End Function),
                 ui.Answer("OK"),
                 Ui.On(Of Licence)(Function(l)
                                        l.aKod.Text = ""
                                        Ui.Click(l.Button1)
                                        Return True
                                    End Function),
                 ui.Answer("OK"),
                 Ui.On(Of Licence)(Function(l)
                                        Ui.Click(l.Button4)
                                        Return True
                                    End Function))
        ' If a step never matches, Ui closes the modal dialog after its 40-second limit, so the
        ' asserts below fail instead of the test hanging.
        Call New Licence().ShowDialog()
        Assert.AreEqual(Konfigurace.FyMacAddr, mac)
        CollectionAssert.AreEqual({"Neplatný aktivační kód", "Neplatný aktivační kód"}, ui.Messages)
        ' Neither rejected code may leave any konfigurace row whose nazev starts with "lic".
        Assert.IsNull(Sql("SELECT hodnota FROM konfigurace WHERE nazev LIKE 'lic%'"))
        konf = New Konfigurace
        Assert.IsTrue(Konfigurace.isTrial)
    End Sub

    <Test>
    Public Sub AboutBoxShowsProductAndVersion()
        ' RunProgram takes the windows and answers expected in order; "|" separates the fields of
        ' one output line.
        StringAssert.Contains("About|MultiScale|Verze 1.0.0.0|Copyright", RunProgram(Fresh(), "About", "AboutBox1", "Konec", "Yes"))
    End Sub
End Class
