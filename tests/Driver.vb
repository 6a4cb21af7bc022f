''' <summary>
''' Run as a program, "MultiScale.Tests.exe DIR STEP...", it starts MultiScale through its own Main
''' in DIR and works its windows by the steps, printing what they show: Splash, Form1 (its status
''' bar), close, Konec, About, AboutBox1 (its labels), or the button that answers a message box
''' (Yes, No, OK).
''' The tests of the start and of the end run it, since the program ends its process.
''' </summary>
Public Module Driver

    Public Sub Main(ByVal args As String())
        ' The program runs as the entry assembly of its own domain, so that it reads its own version.
        Dim domain As AppDomain = AppDomain.CreateDomain("MultiScale")
        domain.SetData("args", args)
        domain.DoCallBack(AddressOf Prepare)
        domain.ExecuteAssembly(GetType(Form1).Assembly.Location)
        Console.WriteLine("ended")
    End Sub

    Private Sub Prepare()
        Dim args As String() = CType(AppDomain.CurrentDomain.GetData("args"), String())
        Form1.FullPath = args(0)
        Environment.CurrentDirectory = args(0)
        Dim ui As New Ui
        ui.Log = Sub(s) Console.WriteLine("msg|" & s)
        ui.Start(args.Skip(1).Select(Function(a) Krok(ui, a)).ToArray)
    End Sub

    Private Function Krok(ByVal ui As Ui, ByVal a As String) As Func(Of Form, Boolean)
        Select Case a
            Case "Splash"
                Return Function(f) Application.OpenForms.OfType(Of Splash).Any(Function(s) s.Visible) AndAlso Print("Splash")
            Case "Form1"
                Return Ui.On(Of Form1)(Function(f) Print("Form1|" & f.TSVersion.Text & "|" & f.TSAdapter.Text & "|" & f.TSVer.Text))
            Case "About"
                Return Ui.On(Of Form1)(Function(f)
                                           Ui.Click(f, f.OAplikaciToolStripMenuItem)
                                           Return True
                                       End Function)
            Case "AboutBox1"
                Return Ui.On(Of AboutBox1)(Function(box)
                                               Ui.Click(box.OKButton)
                                               Return Print(String.Join("|", "About", box.LabelProductName.Text, box.LabelVersion.Text, box.LabelCopyright.Text))
                                           End Function)
            Case "close"
                Return Ui.On(Of Form1)(Function(f) f.BeginInvoke(New MethodInvoker(AddressOf f.Close)) IsNot Nothing)
            Case "Konec"
                Return Ui.On(Of Form1)(Function(f)
                                           Ui.Click(f, f.KonecToolStripMenuItem)
                                           Return True
                                       End Function)
            Case Else
                Return ui.Answer(a)
        End Select
    End Function

    Private Function Print(ByVal s As String) As Boolean
        Console.WriteLine(s)
        Return True
    End Function

    ''' <summary>Runs the program in DIR by the steps; returns what it printed and how it ended.</summary>
    Public Function RunProgram(ByVal dir As String, ByVal ParamArray steps As String()) As String
        Dim psi As New ProcessStartInfo("mono", """" & GetType(Driver).Assembly.Location & """ """ & dir & """ " & String.Join(" ", steps))
        psi.UseShellExecute = False
        psi.RedirectStandardOutput = True
        Using p As Process = Process.Start(psi)
            Dim out = p.StandardOutput.ReadToEndAsync
            If Not p.WaitForExit(60000) Then
                p.Kill()
                Return out.Result & "still running"
            End If
            Return out.Result & "exit " & p.ExitCode
        End Using
    End Function
End Module
