''' <summary>
''' Turns an existing obdavio_device into an AFP10000 device by copying its fields and then fixing
''' the class, name and storage layout. show_me opens the device dialog, first loading storage from
''' the device unless storage is already selected. standard loads a default EEP image and writes the
''' serial number, and sn_aendern rewrites the same two bit fields.
''' </summary>
<Serializable()> Public Class afp10000
    Inherits CymeLin.obdavio_device

	Public Sub New(ByVal olddevice As obdavio_device)
		s_class = "9"
		s_label = olddevice.s_label
        olddevice.copyfields(Me)

		' These are assigned after copyfields, so they replace any copied values.
		s_name = "AFP10000:"
		i_treenode = 1
		o_stoarage.sides = 0
		o_stoarage.lenght1 = 16
		icon = 2
		hersteller = 3
	End Sub

	Public Overrides Function show_me() As Boolean
		Dim form As New dialog_afp10000
		form.myowner = Me
		set_mdi_client(form)
		If (o_stoarage.selected = False) Then
			' If loading fails, the form is disposed before it is shown and myfenster stays unset.
			If (Not o_stoarage.load_from_device) Then form.Dispose() : Return False
		End If
		form.Show()
		Me.myfenster = form
		Return True
	End Function

	Public Overrides Sub standard()
		o_stoarage.load_standard(System.Windows.Forms.Application.StartupPath & "\OBDAVIO Geraete\AFP10000\AFP10000.eep", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer")
		' Writes the serial number as 20 bits into two separate places; sn_aendern must keep both
		' in step.
		o_stoarage.set_bits(0, 3, 3, Dec2Bin(serialnumber), 20)
        o_stoarage.set_bits(0, 7, 3, Dec2Bin(serialnumber), 20)

		' Default data counts as unchanged.
		o_stoarage.alles_unveraendert()
		o_stoarage.Status = "a"c
	End Sub

	Protected Overrides Sub sn_aendern(ByVal sn_neu As String)
		' Ignored when storage is not selected.
		If o_stoarage.b_selected Then
            o_stoarage.set_bits(0, 3, 3, Dec2Bin(CInt(sn_neu)), 20)
            o_stoarage.set_bits(0, 7, 3, Dec2Bin(CInt(sn_neu)), 20)
			o_stoarage.alles_geaendert(False)
		End If
	End Sub


End Class
