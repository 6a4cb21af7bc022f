''' <summary>
''' The protocol screens: Editace, Přehled and Mazání protokolů.
''' </summary>
<TestFixture>
Public Class ProtocolTests

    ''' <summary>
    ''' Each test gets a new folder and database from Fresh, holding four records a day apart with
    ''' weights 1, 2, 3.5 and 4. Den 3 falls at 23:59:59 and Den 4 at midnight, so the day edges of
    ''' the date filters are exercised.
    ''' </summary>
    <SetUp>
    Public Sub Records()
        Fresh()
        Record("Den 1", #3/4/2026 10:00:00 AM#, 1)
        Record("Den 2", #3/5/2026 11:00:00 AM#, 2)
        Record("Den 3", #3/6/2026 11:59:59 PM#, 3.5)
        Record("Den 4", #3/7/2026#, 4)
    End Sub

    <Test>
    Public Sub EditaceListsNewestFirstAndSavesTheNote()
        Dim mista As String = "", pole As String = "", pozn As String = ""
        Dim ui As New Ui
        ' The first step reads the place column, then clicks Button1 with nothing selected. That
        ' click must raise the single "Vyberte položku ze seznamu" message, which the next step
        ' answers with OK.
        ui.Start(Ui.On(Of protokoly)(Function(p)
                                          mista = String.Join(",", p.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text))
                                          Ui.Click(p.Button1)
                                          Return True
                                      End Function),
                 ui.Answer("OK"),
                 Ui.On(Of protokoly)(Function(p)
                                          ' Because the list runs newest first, Items(1) is Den 3.
                                          p.ListView1.Items(1).Selected = True
                                          Ui.Click(p.Button1)
                                          Return True
                                      End Function),
                 Ui.On(Of protoedit)(Function(e)
                                          ' pole records the edit dialog's fields as place, short
                                          ' date, long time and weight in "N" format, so 3.5 is
                                          ' shown with the culture's default decimals.
                                          pole = String.Join("|", e.aMisto.Text, e.aDatum.Text, e.aCas.Text, e.aVaha.Text)
                                          e.aPozn.Text = "Kontrola"
                                          Ui.Click(e.Button1)
                                          Return True
                                      End Function),
                 Ui.On(Of protokoly)(Function(p)
                                          ' SubItems(5) is the note column. The new note must
                                          ' appear here, which shows that the list reloads after
                                          ' the edit dialog saves.
                                          pozn = p.ListView1.Items(1).SubItems(5).Text
                                          Ui.Click(p.Button4)
                                          Return True
                                      End Function))
        ' ShowDialog blocks, and the steps passed to ui.Start act on the forms it opens; the
        ' asserts below run after the dialog closes.
        Call New protokoly().ShowDialog()
        Assert.AreEqual("Den 4,Den 3,Den 2,Den 1", mista)
        CollectionAssert.AreEqual({"Vyberte položku ze seznamu"}, ui.Messages)
        Assert.AreEqual(String.Join("|", "Den 3", #3/6/2026#.ToShortDateString, #11:59:59 PM#.ToLongTimeString, 3.5.ToString("N")), pole)
        Assert.AreEqual("Kontrola", pozn)
        ' The note must also be stored in the table, not only shown in the list.
        Assert.AreEqual("Kontrola", Sql("SELECT pozn FROM vazeni WHERE misto='Den 3'"))
    End Sub

    <Test>
    Public Sub PrehledListsBothDaysAndExports()
        Dim report As String = "", soubor As String = Path.Combine(Form1.FullPath, "export.txt")
        Dim ui As New Ui
        ui.Start(Ui.On(Of protoPreh)(Function(p)
                                          ' The range runs from 15:00 on day 2 to 08:00 on day 3.
                                          ' Den 2 (11:00, before the start time) and Den 3
                                          ' (23:59:59, after the end time) must both be reported,
                                          ' so the range is compared by whole days and the
                                          ' pickers' times are ignored.
                                          p.datOd.Value = #3/5/2026 3:00:00 PM#
                                          p.datDo.Value = #3/6/2026 8:00:00 AM#
                                          Ui.Click(p.Button2)
                                          Return True
                                      End Function),
                 Ui.On(Of protoPreh)(Function(p)
                                          ' This step returns False while the report is still
                                          ' empty or Button2 is disabled.
                                          If Not p.Button2.Enabled OrElse p.RichTextBox1.Text = "" Then Return False
                                          report = p.RichTextBox1.Text
                                          Ui.Click(p.Button1)
                                          Return True
                                      End Function),
                 Function(f)
                     ' The save dialog: its file name box, then Save.
                     If f.GetType.Name <> "DialogForm" Then Return False
                     ' The save dialog is recognized by its type name, DialogForm; its DropDown
                     ' combo box takes the file path, and then its Save button is clicked.
                     f.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = soubor
                     Ui.Click(f.Controls.OfType(Of Button).First(Function(b) b.Text = "Save"))
                     Return True
                 End Function,
                 Ui.On(Of protoPreh)(Function(p)
                                          Ui.Click(p.Button4)
                                          Return True
                                      End Function))
        Call New protoPreh().ShowDialog()
        Dim lines As String() = report.Split(vbLf(0))
        ' The place is padded to 31 characters and followed by the date. Den 2 starts the first
        ' line and Den 3 the fourth, with seven pieces in all after splitting on line feeds.
        StringAssert.StartsWith("Den 2".PadRight(31) & #3/5/2026#.ToShortDateString, lines(0))
        StringAssert.StartsWith("Den 3".PadRight(31) & #3/6/2026#.ToShortDateString, lines(3))
        Assert.AreEqual(7, lines.Length)
        Dim csv As String() = File.ReadAllLines(soubor)
        Assert.AreEqual(2, csv.Length)
        ' The export has one line per record, written as place;date;time;weight;note. The empty
        ' note leaves the line ending in a semicolon, and the weight 2 is written without
        ' decimals.
        Assert.AreEqual("Den 2;" & #3/5/2026#.ToShortDateString & ";" & #11:00:00 AM#.ToLongTimeString & ";2;", csv(0))
    End Sub

    <Test>
    Public Sub MazaniBacksUpAndDeletesUpToTheDayAfterYes()
        ' poNe holds the record count taken after answering No; expecting 4 shows that No deletes
        ' nothing.
        Dim poNe As Object = Nothing
        Dim ui As New Ui
        ui.Start(Ui.On(Of mazani)(Function(m)
                                       ' With 18:00 on day 2 chosen, Yes must delete Den 1 and Den
                                       ' 2 but keep Den 3 at 23:59:59 on day 3. Everything before
                                       ' the day after the chosen day is removed, whatever the
                                       ' picker's time.
                                       m.DateTimePicker1.Value = #3/5/2026 6:00:00 PM#
                                       Ui.Click(m.Button1)
                                       Return True
                                   End Function),
                 ui.Answer("No"),
                 Ui.On(Of mazani)(Function(m)
                                       poNe = Sql("SELECT count(*) FROM vazeni")
                                       Ui.Click(m.Button1)
                                       Return True
                                   End Function),
                 ui.Answer("Yes"))
        ' A dialog that deleted records returns OK.
        Assert.AreEqual(DialogResult.OK, New mazani().ShowDialog())
        Assert.AreEqual(4, poNe)
        Assert.AreEqual("Den 3,Den 4", Sql("SELECT group_concat(misto) FROM vazeni"))
        ' Exactly one backup_*.txt must exist in Data, and its lines are the two deleted records
        ' in the export's format.
        Dim backup As String() = File.ReadAllLines(Directory.GetFiles(Path.Combine(Form1.FullPath, "Data"), "backup_*.txt").Single)
        Assert.AreEqual(2, backup.Length)
        Assert.AreEqual("Den 1;" & #3/4/2026#.ToShortDateString & ";" & #10:00:00 AM#.ToLongTimeString & ";1;", backup(0))
        StringAssert.StartsWith("Den 2;", backup(1))
    End Sub

    <Test>
    Public Sub MazaniKeepsEveryRecordWhenTheBackupCannotBeRead()
        ' A null place on Den 2, which falls inside the range, makes writing the backup fail.
        Sql("UPDATE vazeni SET misto=NULL WHERE misto='Den 2'")
        Dim ui As New Ui
        ui.Start(Ui.On(Of mazani)(Function(m)
                                       ' Midnight of day 2 still includes Den 2 in the range.
                                       ' After Yes, the error message is answered with OK and the
                                       ' dialog is closed with Button4.
                                       m.DateTimePicker1.Value = #3/5/2026#
                                       Ui.Click(m.Button1)
                                       Return True
                                   End Function),
                 ui.Answer("Yes"), ui.Answer("OK"),
                 Ui.On(Of mazani)(Function(m)
                                       Ui.Click(m.Button4)
                                       Return True
                                   End Function))
        ' Since nothing was deleted, the dialog returns Cancel, all four records remain and no
        ' backup file is left behind.
        Assert.AreEqual(DialogResult.Cancel, New mazani().ShowDialog())
        Assert.AreEqual(4, Sql("SELECT count(*) FROM vazeni"))
        Assert.IsEmpty(Directory.GetFiles(Path.Combine(Form1.FullPath, "Data"), "backup_*.txt"))
    End Sub
End Class
