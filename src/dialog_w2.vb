Option Compare Text

''' <summary>
''' Window of the PES-Pro outdoor station (W2StationConfig): Bezeichnung/Bemerkung, AS address,
''' the number of keys and of the keys of an AEA extension (pet2, edited in dialog_pet2). Key n
''' of the station and then of the extension uses the n-th 16-byte slot from page &H10 on, its
''' function at slot + 5 (as W2StationConfig.standard sets them).
''' </summary>
Public Class dialog_w2

    ''' <summary>
    ''' Every handler reads and writes the station through myowner, so it has to be set before the
    ''' window loads.
    ''' </summary>
    Public myowner As W2StationConfig
    ''' <summary>
    ''' The combo offers these counts in this order, so tasten_verteilen turns
    ''' cbox_tasten.SelectedIndex back into a count through this array: index 4 gives 6 keys.
    ''' </summary>
    Private Shared ReadOnly tastenzahlen() As Integer = {1, 2, 3, 4, 6, 8, 10, 12, 14, 16, 18, 20, 22, 24}
    ''' <summary>
    ''' Entry 0 is never added to the combo; the text "deaktiviert" takes its place, so combo index
    ''' i still means erweiterungstasten(i): index 0 is no extension, index 2 is 12 keys.
    ''' </summary>
    Private Shared ReadOnly erweiterungstasten() As Integer = {0, 8, 12, 16, 20, 24}
    ''' <summary>
    ''' True while Load fills the combos, so their SelectedIndexChanged handlers write nothing and
    ''' redistribute nothing until Load clears it.
    ''' </summary>
    Private laedt As Boolean = True

    Private Sub dialog_w2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1.Text = set_string(111, "Bezeichnung:")
        Label2.Text = set_string(110, "Bemerkung:")
        l_as.Text = set_string(225, "AS-Adresse")
        l_tasten.Text = set_string(179, "Tastenanzahl wählen")
        l_erweiterung.Text = set_string(672, "Erweiterung hinzufügen")
        l_pes.Text = set_string(223, "Klicken Sie auf den zu programmierenden Matrixpunkt!")
        gb_version.Text = set_string(4, "Version")
        ' An empty software version means the device was not read, and the hardware label keeps
        ' its designer text.
        If String.IsNullOrEmpty(myowner.sw_version) Then
            l_software.Text = set_string(1298, "nicht ausgelesen")
        Else
            l_software.Text = "Software: " & myowner.sw_version
            l_hardware.Text = "Hardware: " & myowner.hw_version
        End If
        tb_bezeichnung.Text = myowner.bezeichung
        tb_bemerkung.Text = myowner.bemerkung
        For i As Integer = 0 To 63
            cbox_as.Items.Add(i)
        Next
        ' Addresses of 64 and above select nothing, since the combo holds only 0 to 63.
        If myowner.AS_Address < 64 Then cbox_as.SelectedIndex = myowner.AS_Address
        For Each n As Integer In tastenzahlen
            cbox_tasten.Items.Add(n)
        Next
        ' A count not in tastenzahlen gives IndexOf -1, which Max turns into index 0; the
        ' tasten_verteilen call below then writes 1 key back to myowner.buttons.
        cbox_tasten.SelectedIndex = Math.Max(Array.IndexOf(tastenzahlen, myowner.buttons), 0)
        cbox_erweiterung.Items.Add(set_string(791, "deaktiviert"))
        For i As Integer = 1 To erweiterungstasten.Length - 1
            cbox_erweiterung.Items.Add(erweiterungstasten(i))
        Next
        Dim aea As pet2 = erweiterung()
        ' An extension with a count not in the list also shows index 0, "deaktiviert", so the
        ' tasten_verteilen call below removes that extension.
        cbox_erweiterung.SelectedIndex = If(aea Is Nothing, 0, Math.Max(Array.IndexOf(erweiterungstasten, aea.buttons), 0))
        laedt = False
        ' Runs after laedt is cleared, so the address tables and the drawing match the combos as
        ' soon as the window opens.
        tasten_verteilen()
    End Sub

    Private Sub dialog_w2_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' tasten_verteilen checks the same flag on the extension before it closes the extension's
        ' window.
        myowner.is_visible = False
    End Sub

    Private Sub tb_bemerkung_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_bemerkung.TextChanged
        myowner.bemerkung = tb_bemerkung.Text
    End Sub

    Private Sub tb_bezeichnung_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_bezeichnung.Leave
        myowner.bezeichung = tb_bezeichnung.Text
        form_main.UpdateTree(False)
    End Sub

    Private Sub cbox_as_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbox_as.SelectedIndexChanged
        ' The AS address fills 7 bits from bit 6 of cell 0; 0 to 63 need only six of them.
        If Not laedt Then myowner.o_stoarage.set_bits(0, "0", 6, Dec2Bin(cbox_as.SelectedIndex), 7)
    End Sub

    ''' <summary>
    ''' Both combos share this handler, since the extension's slots follow the station's keys.
    ''' </summary>
    Private Sub cbox_tasten_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbox_tasten.SelectedIndexChanged, cbox_erweiterung.SelectedIndexChanged
        If laedt Then Exit Sub
        tasten_verteilen()
        form_main.UpdateTree(False)
    End Sub

    Private Function erweiterung() As pet2
        ' Only the first pet2 child counts as the extension.
        For Each kind As obdavio_erweiterung In myowner.childs
            If TypeOf kind Is pet2 Then Return kind
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Gives the station's keys and then the extension's keys their slots, two a row (one a row
    ''' up to four keys), button 1 + x + 2y at ringButtonAddresses(x, y), and draws the station.
    ''' </summary>
    Private Sub tasten_verteilen()
        Dim tasten As Integer = tastenzahlen(cbox_tasten.SelectedIndex)
        myowner.buttons = tasten
        myowner.tasten = CShort(tasten)
        ' Clearing first drops the slots left over from a larger earlier count.
        Array.Clear(myowner.ringButtonAddresses, 0, myowner.ringButtonAddresses.Length)
        For n As Integer = 0 To tasten - 1
            ' Up to four keys use column 0, one per row; above that key n goes to column n Mod 2,
            ' row n \ 2. With 6 keys, key 3 lands at (1, 1) with slot address 48.
            If tasten <= 4 Then myowner.ringButtonAddresses(0, n) = n * 16 Else myowner.ringButtonAddresses(n Mod 2, n \ 2) = n * 16
        Next

        Dim aea As pet2 = erweiterung()
        Dim aeatasten As Integer = erweiterungstasten(cbox_erweiterung.SelectedIndex)
        If aea IsNot Nothing AndAlso aea.buttons <> aeatasten Then
            If aea.is_visible Then aea.myfenster.Close()
            ' Adding 1 turns the 0-based list position into the 1-based index passed to Remove;
            ' the new pet2 is made below.
            myowner.childs.Remove(myowner.childs.Cast(Of Object).ToList().IndexOf(aea) + 1)
            aea = Nothing
        End If
        If aea Is Nothing AndAlso aeatasten > 0 Then
            aea = New pet2(myowner, "1")
            aea.buttons = aeatasten
            myowner.childs.Add(aea)
        End If
        If aea IsNot Nothing Then
            ' dialog_pet2 reads one column (x = 1) for 8 keys, else two.
            For m As Integer = 0 To aeatasten - 1
                ' Extension slots continue after the station's: with 6 station keys, extension key
                ' 0 gets (6 + 0) * 16 = 96.
                Dim adresse As Integer = (tasten + m) * 16
                If aeatasten = 8 Then aea.ringButtonAddresses(1, m) = adresse Else aea.ringButtonAddresses(m Mod 2, m \ 2) = adresse
            Next
        End If
        station_zeichnen()
    End Sub

    Private Sub station_zeichnen()
        ' Removes the keys of the previous drawing before new ones are made on Panel1.
        Panel1.Controls.Clear()
        Dim tasten As Integer = myowner.buttons
        ' With 6 keys and ModuleType 1 the image is "PESPRO_06T_Audio"; any other ModuleType
        ' selects the video image.
        Dim bild As String = "PESPRO_" & tasten.ToString("00") & "T_" & If(myowner.ModuleType = 1, "Audio", "Video")
        Panel1.BackgroundImage = CType(My.Resources.ResourceManager.GetObject(bild, My.Resources.Culture), Image)
        Dim zeilen As Integer = If(tasten <= 4, tasten, tasten \ 2)
        ' Each row takes 40 pixels: 8 keys make 4 rows and a height of 240.
        Panel1.Size = New Size(302, 80 + zeilen * 40)
        For y As Integer = 0 To zeilen - 1
            For x As Integer = 0 To If(tasten <= 4, 0, 1)
                Dim adresse As Integer = myowner.ringButtonAddresses(x, y)
                ' The slot address is split into a byte and a page: address 96 gives byte 96 + 5 =
                ' 101 (the key's function) on page 0 + 16 = &H10. Labels count 1 + y in one
                ' column, 1 + x + 2y in two.
                Dim taste As New klingeltaste(If(tasten <= 4, 140, 35 + x * 205), 33 + y * 40, CShort(adresse Mod 256 + 5), CShort(adresse \ 256 + 16), myowner.o_stoarage, myowner.myklingeltastenbezeichnungen, set_string(374, "Klingeltaste").Split(" "c)(0) & ": " & (1 + x + If(tasten <= 4, y, y * 2)), Panel1)
            Next
        Next
    End Sub

    ''' <summary>A key of the station; its editor is dialog_ami2_klingeltaste.</summary>
    Public Class klingeltaste
        Inherits dialog_ami1090x.klingeltaste

        Public Sub New(ByVal l_x As Integer, ByVal l_y As Integer, ByVal l_i_byte As Short, ByVal l_i_side As Short, ByVal l_speicher As eeprom, ByVal bezeichnungen As Collection, ByVal l_name As String, ByVal parent As Control)
            MyBase.New(l_x, l_y, l_i_byte, l_i_side, l_speicher, bezeichnungen, l_name, parent)
        End Sub

        Protected Overrides Function editor() As Form
            ' The editor gets the same storage and the byte and page of this key's function.
            Dim fenster As New dialog_ami2_klingeltaste(Me)
            fenster.speicher = speicher
            fenster.startbyte = i_byte
            fenster.startside = i_side
            Return fenster
        End Function
    End Class
End Class
