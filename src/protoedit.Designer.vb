<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class protoedit
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.Button4 = New tools.Button()
        Me.Button1 = New tools.Button()
        Me.aMisto = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.aDatum = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.aCas = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.aVaha = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.aPozn = New System.Windows.Forms.TextBox()
        Me.PuvID = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'Button4
        '
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Image = My.Resources.Resources.door_icone_6183_32
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button4.Location = New System.Drawing.Point(215, 323)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(84, 38)
        Me.Button4.TabIndex = 30
        Me.Button4.Text = "Konec"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Image = My.Resources.Resources.tick_icone_7522_32
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(12, 323)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(84, 40)
        Me.Button1.TabIndex = 29
        Me.Button1.Text = "Ulož"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = True
        '
        'aMisto
        '
        Me.aMisto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.aMisto.Location = New System.Drawing.Point(55, 7)
        Me.aMisto.Name = "aMisto"
        Me.aMisto.ReadOnly = True
        Me.aMisto.Size = New System.Drawing.Size(244, 20)
        Me.aMisto.TabIndex = 32
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(12, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 13)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "Místo:"
        '
        'aDatum
        '
        Me.aDatum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.aDatum.Location = New System.Drawing.Point(55, 33)
        Me.aDatum.Name = "aDatum"
        Me.aDatum.ReadOnly = True
        Me.aDatum.Size = New System.Drawing.Size(98, 20)
        Me.aDatum.TabIndex = 34
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(12, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 13)
        Me.Label1.TabIndex = 33
        Me.Label1.Text = "Datum:"
        '
        'aCas
        '
        Me.aCas.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.aCas.Location = New System.Drawing.Point(201, 33)
        Me.aCas.Name = "aCas"
        Me.aCas.ReadOnly = True
        Me.aCas.Size = New System.Drawing.Size(98, 20)
        Me.aCas.TabIndex = 36
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(167, 35)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(28, 13)
        Me.Label3.TabIndex = 35
        Me.Label3.Text = "Čas:"
        '
        'aVaha
        '
        Me.aVaha.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.aVaha.Location = New System.Drawing.Point(55, 59)
        Me.aVaha.Name = "aVaha"
        Me.aVaha.ReadOnly = True
        Me.aVaha.Size = New System.Drawing.Size(98, 20)
        Me.aVaha.TabIndex = 38
        Me.aVaha.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(12, 61)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 13)
        Me.Label4.TabIndex = 37
        Me.Label4.Text = "Váha:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(12, 95)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 13)
        Me.Label5.TabIndex = 39
        Me.Label5.Text = "Poznámka:"
        '
        'aPozn
        '
        Me.aPozn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.aPozn.Location = New System.Drawing.Point(15, 111)
        Me.aPozn.Multiline = True
        Me.aPozn.Name = "aPozn"
        Me.aPozn.Size = New System.Drawing.Size(284, 206)
        Me.aPozn.TabIndex = 40
        '
        'PuvID
        '
        Me.PuvID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PuvID.Location = New System.Drawing.Point(201, 61)
        Me.PuvID.Name = "PuvID"
        Me.PuvID.ReadOnly = True
        Me.PuvID.Size = New System.Drawing.Size(98, 20)
        Me.PuvID.TabIndex = 41
        Me.PuvID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.PuvID.Visible = False
        '
        'protoedit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(316, 375)
        Me.Controls.Add(Me.PuvID)
        Me.Controls.Add(Me.aPozn)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.aVaha)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.aCas)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.aDatum)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.aMisto)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "protoedit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Editace protokolu"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button4 As tools.Button
    Friend WithEvents Button1 As tools.Button
    Friend WithEvents aMisto As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents aDatum As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents aCas As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents aVaha As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents aPozn As System.Windows.Forms.TextBox
    Friend WithEvents PuvID As System.Windows.Forms.TextBox
End Class
