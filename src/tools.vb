Namespace tools

    ''' <summary>
    ''' The program's button, used by the dialogs' designers.
    ''' </summary>
    Public Class Button
        Inherits System.Windows.Forms.Button
    End Class
End Namespace
