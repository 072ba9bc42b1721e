<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dialog_search_device
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.l_gesamt = New System.Windows.Forms.Label()
        Me.l_neu = New System.Windows.Forms.Label()
        Me.l_gefGer = New System.Windows.Forms.Label()
        Me.l_all = New System.Windows.Forms.TextBox()
        Me.l_new = New System.Windows.Forms.TextBox()
        Me.l_hide = New System.Windows.Forms.TextBox()
        Me.l_ausg = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'l_gesamt
        '
        Me.l_gesamt.AutoSize = True
        Me.l_gesamt.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_gesamt.Location = New System.Drawing.Point(80, 77)
        Me.l_gesamt.Name = "l_gesamt"
        Me.l_gesamt.Size = New System.Drawing.Size(66, 20)
        Me.l_gesamt.TabIndex = 0
        Me.l_gesamt.Text = "gesamt:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'l_neu
        '
        Me.l_neu.AutoSize = True
        Me.l_neu.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_neu.Location = New System.Drawing.Point(80, 113)
        Me.l_neu.Name = "l_neu"
        Me.l_neu.Size = New System.Drawing.Size(40, 20)
        Me.l_neu.TabIndex = 1
        Me.l_neu.Text = "neu:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'l_gefGer
        '
        Me.l_gefGer.AutoSize = True
        Me.l_gefGer.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_gefGer.Location = New System.Drawing.Point(80, 45)
        Me.l_gefGer.Name = "l_gefGer"
        Me.l_gefGer.Size = New System.Drawing.Size(126, 20)
        Me.l_gefGer.TabIndex = 2
        Me.l_gefGer.Text = "Gefunde Geräte"
        '
        'l_all
        '
        Me.l_all.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_all.Location = New System.Drawing.Point(214, 74)
        Me.l_all.Name = "l_all"
        Me.l_all.ReadOnly = True
        Me.l_all.Size = New System.Drawing.Size(42, 26)
        Me.l_all.TabIndex = 3
        '
        'l_new
        '
        Me.l_new.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_new.Location = New System.Drawing.Point(214, 110)
        Me.l_new.Name = "l_new"
        Me.l_new.ReadOnly = True
        Me.l_new.Size = New System.Drawing.Size(42, 26)
        Me.l_new.TabIndex = 4
        '
        'l_hide
        '
        Me.l_hide.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_hide.Location = New System.Drawing.Point(214, 147)
        Me.l_hide.Name = "l_hide"
        Me.l_hide.ReadOnly = True
        Me.l_hide.Size = New System.Drawing.Size(42, 26)
        Me.l_hide.TabIndex = 6
        '
        'l_ausg
        '
        Me.l_ausg.AutoSize = True
        Me.l_ausg.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_ausg.Location = New System.Drawing.Point(80, 150)
        Me.l_ausg.Name = "l_ausg"
        Me.l_ausg.Size = New System.Drawing.Size(110, 20)
        Me.l_ausg.TabIndex = 5
        Me.l_ausg.Text = "ausgeblendet:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(131, 185)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "OK"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'dialog_search_device
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(351, 220)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.l_hide)
        Me.Controls.Add(Me.l_ausg)
        Me.Controls.Add(Me.l_new)
        Me.Controls.Add(Me.l_all)
        Me.Controls.Add(Me.l_gefGer)
        Me.Controls.Add(Me.l_neu)
        Me.Controls.Add(Me.l_gesamt)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dialog_search_device"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gerätesuche läuft...."
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents l_gesamt As System.Windows.Forms.Label
    Friend WithEvents l_neu As System.Windows.Forms.Label
    Friend WithEvents l_gefGer As System.Windows.Forms.Label
    Friend WithEvents l_all As System.Windows.Forms.TextBox
    Friend WithEvents l_new As System.Windows.Forms.TextBox
    Friend WithEvents l_hide As System.Windows.Forms.TextBox
    Friend WithEvents l_ausg As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
