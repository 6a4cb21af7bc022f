''' <summary>
''' The start and the end of the program, run in a child process (Driver), since the program ends
''' its process.
''' </summary>
<TestFixture>
Public Class StartTests

    <Test>
    Public Sub StartShowsSplashThenMainWindowWithTrialStatus()
        ' The arguments after the directory are the windows and answers in the order they are
        ' expected; each window writes one line, a message box writes a "msg|" line, and the run
        ' ends with "exit 0".
        Dim out As String = RunProgram(Fresh(), "Splash", "Form1", "Konec", "Yes")
        ' A fresh database starts the trial with all 30 days left.
        StringAssert.Contains("Splash" & vbLf & "Form1|Trial verze zbývá : 30|Mac adresa: " & Konfigurace.FyMacAddr, out)
        StringAssert.Contains("|Verze: 1.0.0" & vbLf & "msg|Opravdu ukončit aplikaci ?", out)
        StringAssert.EndsWith("exit 0", out)
    End Sub

    <Test>
    Public Sub WithoutDatabaseSplashWarnsAndProgramEnds()
        Dim dir As String = Fresh()
        ' Only the database file under Data is removed, so the program starts but finds no
        ' database.
        File.Delete(Path.Combine(dir, "Data", "database.mdb"))
        ' Form1 is listed but never reached: the expected output holds only the warning and the
        ' exit.
        Dim out As String = RunProgram(dir, "OK", "Form1")
        Assert.AreEqual("msg|Databáze nebyla nalezena! Kontaktujte servis." & vbLf & "exit 0", out)
    End Sub

    <Test>
    Public Sub ClosingAsksAndNoKeepsTheWindowOpen()
        ' The first close answered No must leave Form1 open, so Form1 appears a second time; the
        ' second close answered Yes ends the process.
        Dim out As String = RunProgram(Fresh(), "Form1", "close", "No", "Form1", "close", "Yes")
        StringAssert.Contains("msg|Opravdu ukončit aplikaci ?" & vbLf & "Form1|", out)
        StringAssert.EndsWith("msg|Opravdu ukončit aplikaci ?" & vbLf & "exit 0", out)
    End Sub

    <Test>
    Public Sub TrialEndsOnTheThirtiethDay()
        Fresh()
        ' A start 29 days back leaves 30 - 29 = 1 day, the last day still allowed.
        Sql("INSERT INTO konfigurace VALUES ('trialStart', ?)", Today.AddDays(-29).ToString("yyyy-MM-dd"))
        StringAssert.Contains("Form1|Trial verze zbývá : 1|", RunProgram(Form1.FullPath, "Form1", "Konec", "Yes"))
        ' At 30 days back the remainder is 30 - 30 = 0, so the trial has expired.
        Sql("UPDATE konfigurace SET hodnota=? WHERE nazev='trialStart'", Today.AddDays(-30).ToString("yyyy-MM-dd"))
        ' The expired trial closes the window through FormClosing, whose End ends the process, also when it starts maximized.
        For Each runMax As String In {"N", "A"}
            ' Both values of runMax are tried, since starting maximized must not keep the window
            ' from closing.
            Sql("UPDATE konfigurace SET hodnota=? WHERE nazev='runMax'", runMax)
            Assert.AreEqual("msg|Vaše trial verze vypršela" & vbLf & "exit 0", RunProgram(Form1.FullPath, "OK", "Form1"))
        Next
    End Sub

    <Test>
    Public Sub StartMaximizedIsSetInSetUp()
        Fresh()
        Dim konf As New Konfigurace
        Dim shown As New List(Of Boolean), states As New List(Of FormWindowState)
        ' Each pass records what the checkbox shows and then saves the opposite: the first pass
        ' sees False from the fresh database and saves True, the second sees True and saves False.
        For Each tick As Boolean In {True, False}
            Dim ui As New Ui
            ui.Start(Ui.On(Of SetUp)(Function(s)
                                          shown.Add(s.runMax.Checked)
                                          s.runMax.Checked = tick
                                          Ui.Click(s.Button1)
                                          Return True
                                      End Function))
            Call New SetUp().ShowDialog()
            ' Xvfb has no window manager to maximize a window: the state is read as Form1_Load sets it.
            Dim main As New Form1
            ' The state is taken in Load, where Form1_Load has just set it from runMax.
            AddHandler main.Load, Sub() states.Add(main.WindowState)
            main.Show()
            ' DoEvents lets Load run before the form is disposed.
            Application.DoEvents()
            main.Dispose()
        Next
        CollectionAssert.AreEqual({False, True}, shown)
        CollectionAssert.AreEqual({FormWindowState.Maximized, FormWindowState.Normal}, states)
        ' Konec leaves the setting as it is.
        Dim konec As New Ui
        ' The box is ticked but closed with Button4 (Konec), so "N" from the second pass must
        ' remain.
        konec.Start(Ui.On(Of SetUp)(Function(s)
                                         s.runMax.Checked = True
                                         Ui.Click(s.Button4)
                                         Return True
                                     End Function))
        Call New SetUp().ShowDialog()
        Assert.AreEqual("N", Sql("SELECT hodnota FROM konfigurace WHERE nazev='runMax'"))
    End Sub
End Class
