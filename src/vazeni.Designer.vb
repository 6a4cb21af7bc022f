<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class vazeni
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lNazev = New System.Windows.Forms.Label()
        Me.lVaha = New System.Windows.Forms.Label()
        Me.lPort = New System.Windows.Forms.Label()
        Me.Button1 = New tools.Button()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'lNazev
        '
        Me.lNazev.BackColor = System.Drawing.Color.Transparent
        Me.lNazev.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lNazev.ForeColor = System.Drawing.Color.Teal
        Me.lNazev.Location = New System.Drawing.Point(5, 5)
        Me.lNazev.Name = "lNazev"
        Me.lNazev.Size = New System.Drawing.Size(240, 25)
        Me.lNazev.TabIndex = 0
        Me.lNazev.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lVaha
        '
        Me.lVaha.BackColor = System.Drawing.Color.White
        Me.lVaha.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lVaha.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lVaha.Location = New System.Drawing.Point(5, 35)
        Me.lVaha.Name = "lVaha"
        Me.lVaha.Size = New System.Drawing.Size(240, 50)
        Me.lVaha.TabIndex = 1
        Me.lVaha.Text = "---"
        Me.lVaha.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lPort
        '
        Me.lPort.BackColor = System.Drawing.Color.Transparent
        Me.lPort.Location = New System.Drawing.Point(5, 90)
        Me.lPort.Name = "lPort"
        Me.lPort.Size = New System.Drawing.Size(240, 40)
        Me.lPort.TabIndex = 2
        '
        'Button1
        '
        Me.Button1.Enabled = False
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Image = My.Resources.Resources.tick_icone_7522_32
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(83, 135)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(84, 38)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "Ulož"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 200
        '
        'vazeni
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.lPort)
        Me.Controls.Add(Me.lVaha)
        Me.Controls.Add(Me.lNazev)
        Me.Name = "vazeni"
        Me.Size = New System.Drawing.Size(250, 180)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lNazev As System.Windows.Forms.Label
    Friend WithEvents lVaha As System.Windows.Forms.Label
    Friend WithEvents lPort As System.Windows.Forms.Label
    Friend WithEvents Button1 As tools.Button
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
