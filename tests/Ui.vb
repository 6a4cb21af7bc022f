Imports System.Reflection
Imports System.Threading

''' <summary>
''' Works the program's windows from a second thread, as a user would: each step waits until the
''' window it needs is the top one, then looks at it on the window's own thread. Clicks are posted,
''' so that a dialog that they open does not block the steps.
''' </summary>
Public Class Ui
    Public ReadOnly Messages As New List(Of String)
    Public Log As Action(Of String) = Sub(s) Messages.Add(s)
    Private ReadOnly steps As New Queue(Of Func(Of Form, Boolean))
    ' Mono shows a window before its Load has run; this flag of Mono's Form is set once it is shown.
    Private Shared ReadOnly shown As FieldInfo = GetType(Form).GetField("shown_raised", BindingFlags.NonPublic Or BindingFlags.Instance)

    Public ReadOnly Property Done As Boolean
        Get
            Return steps.Count = 0
        End Get
    End Property

    ''' <summary>Lets a window that is shown without a dialog work until the steps are done.</summary>
    Public Sub Wait()
        Dim limit As Date = Now.AddSeconds(60)
        While Not Done AndAlso Now < limit
            Application.DoEvents()
            Thread.Sleep(20)
        End While
    End Sub

    Public Sub Start(ByVal ParamArray kroky As Func(Of Form, Boolean)())
        For Each k In kroky
            steps.Enqueue(k)
        Next
        Dim t As New Thread(AddressOf Run)
        t.IsBackground = True
        t.Start()
    End Sub

    Private Sub Run()
        Dim limit As Date = Now.AddSeconds(40)
        While steps.Count > 0 AndAlso Now < limit
            Thread.Sleep(150)
            Try
                Dim top As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Visible AndAlso CBool(shown.GetValue(f)))
                If top IsNot Nothing AndAlso CBool(top.Invoke(steps.Peek, top)) Then
                    steps.Dequeue()
                End If
            Catch ex As Exception
                ' The window closed or the list of windows changed meanwhile: look again.
            End Try
        End While
        ' A step that never came leaves its dialog open: close the dialogs so that the test ends.
        For Each f As Form In Application.OpenForms.Cast(Of Form).Reverse.ToList
            If steps.Count > 0 AndAlso f.Modal Then f.BeginInvoke(New MethodInvoker(AddressOf f.Close))
        Next
    End Sub

    ''' <summary>Acts on the window of type T once it is on top; the action returns False to wait.</summary>
    Public Shared Function [On](Of T As Form)(ByVal action As Func(Of T, Boolean)) As Func(Of Form, Boolean)
        Return Function(f) TypeOf f Is T AndAlso action(DirectCast(f, T))
    End Function

    ''' <summary>Answers the message box on top with the button given (Yes, No, OK) and logs its text.</summary>
    Public Function Answer(ByVal button As String) As Func(Of Form, Boolean)
        Return Function(f)
                   If f.GetType.Name <> "MessageBoxForm" Then Return False
                   Log(CStr(f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                   Click(f.Controls.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = button))
                   Return True
               End Function
    End Function

    Public Shared Sub Click(ByVal c As Control)
        c.BeginInvoke(New MethodInvoker(AddressOf CType(c, IButtonControl).PerformClick))
    End Sub

    Public Shared Sub Click(ByVal f As Form, ByVal item As ToolStripMenuItem)
        f.BeginInvoke(New MethodInvoker(AddressOf item.PerformClick))
    End Sub
End Class
