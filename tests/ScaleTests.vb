''' <summary>
''' The scales' panels in the main window and the Váhy dialog, with stand-in scales
''' (stubs/scale/scale.sh) on pseudo-terminals; the test run has LD_PRELOAD=stubs/scale/ptyioctl.so.
''' </summary>
<TestFixture>
Public Class ScaleTests
    ''' <summary>
    ''' The main window under test. Each test assigns it before showing it, and TearDown disposes
    ''' it.
    ''' </summary>
    Private main As Form1

    ''' <summary>
    ''' Writes the weight to the file name.txt beside the port path, then starts scale.sh for that
    ''' port. It polls every 50 ms for up to 10 seconds until the port file exists, and returns the
    ''' path even if it never appears.
    ''' </summary>
    Private Function Scale(ByVal name As String, ByVal weight As String) As String
        Dim port As String = Path.Combine(Form1.FullPath, name)
        File.WriteAllText(port & ".txt", weight)
        ' The script is located four folders above the test directory.
        Process.Start("bash", """" & Path.Combine(TestContext.CurrentContext.TestDirectory, "../../../../stubs/scale/scale.sh") & """ """ & port & """")
        Dim limit As Date = Now.AddSeconds(10)
        While Not File.Exists(port) AndAlso Now < limit
            Threading.Thread.Sleep(50)
        End While
        Return port
    End Function

    ''' <summary>
    ''' Lists the panels as column:name, where the column is Left integer-divided by Width. A second
    ''' panel at Left equal to its Width gives "1:", so this relies on all panels having equal
    ''' width.
    ''' </summary>
    Private Function Panels() As String
        Return String.Join(",", main.Panel1.Controls.OfType(Of vazeni).Select(Function(v) v.Left \ v.Width & ":" & v.lNazev.Text))
    End Function

    <TearDown>
    Public Sub StopAll()
        ' The window is disposed first, then pkill -f stops every process whose command line
        ' contains this test's folder, which is unique to each Fresh call.
        main.Dispose()
        ' Stops the stand-in scales, whose command lines name their ports in the test's folder.
        Process.Start("pkill", "-f " & Form1.FullPath).WaitForExit()
    End Sub

    <Test>
    Public Sub VahyAddsAndRemovesScales()
        Fresh()
        Dim ports As String() = {Scale("vaha1", "1"), Scale("vaha2", "2")}
        Dim seznam As String = "", poPridani As String = "", poOdebrani As String = ""
        main = New Form1
        main.Show()
        Dim ui As New Ui
        ' pridej acts only when the list holds pocet items, so each addition follows the reload
        ' from the previous one.
        Dim pridej = Function(nazev As String, port As String, pocet As Integer) Ui.On(Of Vahy)(Function(v)
                                                                                                   If v.ListView1.Items.Count <> pocet Then Return False
                                                                                                   v.aNazev.Text = nazev
                                                                                                   v.aPort.Text = port
                                                                                                   Ui.Click(v.Button1)
                                                                                                   Return True
                                                                                               End Function)
        ' zavri records each item's name and port file name, then closes the dialog once the list
        ' holds pocet items.
        Dim zavri = Function(pocet As Integer) Ui.On(Of Vahy)(Function(v)
                                                                   If v.ListView1.Items.Count <> pocet Then Return False
                                                                   seznam = String.Join(",", v.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text & " " & Path.GetFileName(i.SubItems(2).Text)))
                                                                   Ui.Click(v.Button4)
                                                                   Return True
                                                               End Function)
        ' The steps must raise one message: a name of a single space trims to empty, which gives
        ' "Zadejte název váhy" and leaves the list at 0 items for the next addition.
        ui.Start(Ui.On(Of Form1)(Function(f)
                                      Ui.Click(f, f.VáhyToolStripMenuItem)
                                      Return True
                                  End Function),
                 pridej(" ", ports(0), 0), ui.Answer("OK"),
                 pridej("Váha 1", ports(0), 0), pridej("Váha 2", ports(1), 1), zavri(2),
                 Ui.On(Of Form1)(Function(f)
                                      ' After the dialog closes, the main window must show one
                                      ' panel per scale, side by side in id order: "0:Váha
                                      ' 1,1:Váha 2".
                                      poPridani = Panels()
                                      Ui.Click(f, f.VáhyToolStripMenuItem)
                                      Return True
                                  End Function),
                 Ui.On(Of Vahy)(Function(v)
                                     ' Items(0) is Váha 1, the lowest id. Removing it leaves Váha
                                     ' 2, which must move to column 0.
                                     v.ListView1.Items(0).Selected = True
                                     Ui.Click(v.Button2)
                                     Return True
                                 End Function),
                 zavri(1),
                 Ui.On(Of Form1)(Function(f)
                                      poOdebrani = Panels()
                                      Return True
                                  End Function))
        ui.Wait()
        CollectionAssert.AreEqual({"Zadejte název váhy"}, ui.Messages)
        Assert.AreEqual("0:Váha 1,1:Váha 2", poPridani)
        Assert.AreEqual("Váha 2 vaha2", seznam)
        Assert.AreEqual("0:Váha 2", poOdebrani)
    End Sub

    <Test>
    Public Sub PanelsShowTheWeightAndSaveIt()
        Fresh()
        ' The leading spaces do not stop the regex from matching 12.50, which Double.ToString
        ' shows as 12.5.
        Dim port As String = Scale("vaha1", "   12.50")
        ' The second scale's port names a path that does not exist, so its panel shows the "nelze
        ' otevřít" text in place of a weight.
        Sql("INSERT INTO vahy (nazev, port) VALUES ('Váha 1', ?), ('Váha 2', ?)", port, Path.Combine(Form1.FullPath, "nic"))
        Dim shown As New List(Of String), chyba As String = "", zaznam As String = ""
        main = New Form1
        main.Show()
        ' The first panel is Váha 1, the lower id.
        Dim vaha1 As vazeni = main.Panel1.Controls.OfType(Of vazeni).First
        Dim ui As New Ui
        ui.Start(Ui.On(Of Form1)(Function(f)
                                      If vaha1.lVaha.Text <> "12.5 kg" Then Return False
                                      shown.Add(vaha1.lVaha.Text)
                                      Ui.Click(vaha1.Button1)
                                      File.WriteAllText(port & ".txt", "7,25")
                                      Return True
                                  End Function),
                 Ui.On(Of Form1)(Function(f)
                                      ' This step returns False until the shown weight differs
                                      ' from the first one.
                                      If vaha1.lVaha.Text = shown(0) Then Return False
                                      shown.Add(vaha1.lVaha.Text)
                                      ' The last panel is Váha 2, whose port could not be opened.
                                      chyba = f.Panel1.Controls.OfType(Of vazeni).Last.lPort.Text
                                      Ui.Click(f, f.EditaceProtokolůToolStripMenuItem)
                                      Return True
                                  End Function),
                 Ui.On(Of protokoly)(Function(p)
                                          ' The first row's sub-items after the first are joined
                                          ' into zaznam. It must start with Váha 1 and today's
                                          ' date and end with 12.5 in "N" format and an empty
                                          ' note, so the saved value is the one shown at the
                                          ' click, not the later 7.25.
                                          zaznam = String.Join("|", p.ListView1.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem).Skip(1).Select(Function(s) s.Text))
                                          Ui.Click(p.Button4)
                                          Return True
                                      End Function))
        ui.Wait()
        CollectionAssert.AreEqual({"12.5 kg", "7.25 kg"}, shown)
        StringAssert.StartsWith("Port " & Path.Combine(Form1.FullPath, "nic") & " nelze otevřít", chyba)
        StringAssert.StartsWith("Váha 1|" & Today.ToShortDateString & "|", zaznam)
        StringAssert.EndsWith("|" & 12.5.ToString("N") & "|", zaznam)
    End Sub
End Class
