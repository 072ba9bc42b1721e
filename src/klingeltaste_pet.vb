' Round key button drawn on a dialog_pet panel and bound to one EEPROM image and a start byte in
' it. The constructor places and sizes the button by the dialog's ScaleFactor, picks the storage
' from its eeprom argument, adds itself to Panel1 and wires the click, paint and menu handlers. A
' left click opens a dialog_pes_klingel for the button's bytes while form_main.tastendialog is
' False. The two menu entries build a call string from the first or second three bytes and show
' Dialog_manprog. Which entries are enabled follows four bits of those bytes and is recomputed
' whenever the tooltip is refreshed.
Option Compare Text
Public Class klingeltaste_pet
    Inherits klingeltaste
    Private components As System.ComponentModel.IContainer
    Protected ScaleFactor As Single
    Protected mypanel As Panel
    Protected mypen As Pen
    Protected ParentDialog As Form
    ''' <summary>
    ''' Each button owns its own two-entry menu.
    ''' </summary>
    Protected c_menu As New ContextMenuStrip

    Public Sub New()

    End Sub
    Public Sub New(ByVal l_x As Short, ByVal l_y As Short, ByVal l_i_byte As Short, ByVal eeprom As Integer, ByVal l_mywindow As dialog_pet)
        MyBase.New()
        Me.AllowDrop = True
        Me.Cursor = Cursors.Hand
        Me.BackColor = Color.White
        ScaleFactor = l_mywindow.ScaleFactor
        mypen = l_mywindow.mypen
        mypanel = l_mywindow.Panel1
        ParentDialog = l_mywindow
        ' The label collection lives on the owner and is created on first use, so all buttons of
        ' the device share it.
        If l_mywindow.myowner.myklingeltastenbezeichnungen Is Nothing Then
            l_mywindow.myowner.myklingeltastenbezeichnungen = New Collection()
        End If
        myklingeltastenbezeichnungen = l_mywindow.myowner.myklingeltastenbezeichnungen
        i_byte = l_i_byte

        ' Positions are in drawing units; for example, x 112 becomes 134.4 and is stored as 134
        ' pixels.
        Me.Left = ScaleFactor * l_x
        Me.Top = ScaleFactor * l_y
        Me.Width = ScaleFactor * 16
        Me.Height = ScaleFactor * 16

        ' 0 selects o_stoarage; any other value selects o_stoarage_ew_2.
        If eeprom = 0 Then
            myeeprom = l_mywindow.myowner.o_stoarage
        Else
            myeeprom = l_mywindow.myowner.o_stoarage_ew_2
        End If
        ' The immediate drawing is not kept. drawme repaints through the Graphics of the Paint event.
        _graphics = Me.CreateGraphics
        _graphics.FillEllipse(Brushes.DarkGray, 0, 0, ScaleFactor * 15, ScaleFactor * 15)
        _graphics.FillPie(Brushes.Gray, 0, 0, ScaleFactor * 15, ScaleFactor * 15, -45, 200)
        mypanel.Controls.Add(Me)
        AddHandler Me.MouseClick, AddressOf myClick
        AddHandler Me.Paint, AddressOf drawme

        c_menu.Items.Add(set_string(790, "1. Seriennummer programmieren"))
        c_menu.Items.Add(set_string(677, "2. Seriennummer programmieren"))
        Me.ContextMenuStrip = c_menu
        AddHandler Me.ContextMenuStrip.Items(0).Click, AddressOf prog_s1
        AddHandler Me.ContextMenuStrip.Items(1).Click, AddressOf prog_s2

        addtooltip()
    End Sub
    Protected Sub myClick(ByVal sender As Object, ByVal e As MouseEventArgs)
        ' Other buttons are left to the context menu.
        If e.Button <> MouseButtons.Left Then Exit Sub
        _graphics.FillEllipse(Brushes.DarkGray, 0, 0, ScaleFactor * 15, ScaleFactor * 15)
        _graphics.FillPie(Brushes.Gray, 0, 0, ScaleFactor * 15, ScaleFactor * 15, -45, 200)
        ' tastendialog is set before the dialog opens, so further clicks open nothing while it
        ' stays True.
        If form_main.tastendialog = False Then
            form_main.tastendialog = True
            Dim neuw As New dialog_pes_klingel(Me)
            neuw.Text = Me.myname
            neuw.speicher = myeeprom
            neuw.startbyte = i_byte
            neuw.StartPosition = FormStartPosition.CenterScreen
            neuw.Show(ParentDialog)
        End If

    End Sub
    Protected Sub prog_s1(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim sn As String = ""
        ' Reads three bytes from i_byte as hex; for example, start 24 reads bytes 24, 25 and 26.
        For u As Integer = i_byte To i_byte + 2
            sn = sn & myeeprom.get_byte_hex(0, CStr(u))
        Next
        ' The first hex character is dropped and replaced by 1, and 42 is appended.
        Dialog_manprog.etagenruf = "1" & sn.Substring(1) & "42"
        Dialog_manprog.Label1.Text = Me.myname & set_string(806, " drücken")
        Dialog_manprog.ShowDialog(ParentDialog)

    End Sub
    Protected Sub prog_s2(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim sn As String = ""
        ' The second number comes from the next three bytes, i_byte + 3 to i_byte + 5.
        For u As Integer = i_byte + 3 To i_byte + 5
            sn = sn & myeeprom.get_byte_hex(0, CStr(u))
        Next
        Dialog_manprog.etagenruf = "1" & sn.Substring(1) & "42"
        Dialog_manprog.Label1.Text = Me.myname & set_string(807, " lange drücken")
        Dialog_manprog.ShowDialog(ParentDialog)

    End Sub
    Protected Sub drawme(ByVal sender As Object, ByVal e As PaintEventArgs)
        ' Paint draws the outline and a light gray segment over whatever the constructor drew.
        e.Graphics.Clear(Color.White)
        e.Graphics.DrawEllipse(mypen, 0, 0, ScaleFactor * 15, ScaleFactor * 15)
        e.Graphics.FillPie(Brushes.LightGray, 0, 0, ScaleFactor * 15, ScaleFactor * 15, -45, 200)
    End Sub

    Protected Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'klingeltaste_pet
        '
        Me.ResumeLayout(False)

    End Sub
    Protected Sub setContextMenu()
        ' Reads four bits of the first byte with arguments 7 and 4; 0001 or 0010 disables both
        ' entries. Otherwise the first entry is enabled, and the second only when the same bits of
        ' byte i_byte + 3 read 0000.
        Dim inhalt As String = myeeprom.get_bits(0, CStr(i_byte), 7, 4)
        If inhalt = "0001" OrElse inhalt = "0010" Then
            c_menu.Items(0).Enabled = False
            c_menu.Items(1).Enabled = False
        Else
            inhalt = myeeprom.get_bits(0, CStr(i_byte + 3), 7, 4)
            If inhalt = "0000" Then
                c_menu.Items(0).Enabled = True
                c_menu.Items(1).Enabled = True
            Else
                c_menu.Items(0).Enabled = True
                c_menu.Items(1).Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Refreshing the tooltip also refreshes the menu state, so both follow the current EEPROM
    ''' contents.
    ''' </summary>
    Public Overrides Sub addtooltip()

        MyBase.addtooltip()
        setContextMenu()
    End Sub

End Class
