''' <summary>
''' Window of a cSchloss/cPAKL/codelock12 (cpakl), and through dialog_cs_pes of an A-Codelock. The
''' code slots lie as freierplatz and AccessKey number them: slot 1 is the 8-byte record at byte
''' 32, each further slot 8 bytes on, up to the end of the 128-byte image, so 12 slots. Each slot
''' is a UC_Ami11200 row (function, code, relay), which stores the code of a cpakl as six decimal
''' digits and that of any other device as eight digits in four bytes.
''' </summary>
Public Class dialog_cpak

    Private Sub dialog_cpak_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        gb_codes.Text = set_string(3008, "Codes")
        l_funktion.Text = set_string(161, "Funktion:")
        l_code.Text = set_string(819, "Code:")
        l_relais.Text = set_string(1494, "Relais schalten:")

        ' Each row shows its slot by setting its controls, whose change handlers write back.
        Dim status As Char = myowner.o_stoarage.Status
        myowner.o_stoarage.resistent = True
        Dim zeile As Integer = 0
        For adresse As Integer = 32 To myowner.o_stoarage.lenght1 - 8 Step 8
            Dim platz As New UC_Ami11200
            platz.Location = New Point(6, 36 + zeile * 35)
            gb_codes.Controls.Add(platz)
            platz.load_my_address(adresse, myowner)
            If zeile = 0 Then
                ' The headings stand over the first row's controls, wherever scaling put them.
                l_funktion.Left = platz.Left + platz.cb_f.Left
                l_code.Left = platz.Left + platz.code.Left
                l_relais.Left = platz.Left + platz.code.Right + 8
            End If
            zeile += 1
        Next
        myowner.o_stoarage.resistent = False
        myowner.o_stoarage.Status = status
        form_main.UpdateTree(False)
    End Sub

End Class
