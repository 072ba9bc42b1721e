Option Compare Text
''' <summary>
''' Editor of one bell button (a klingeltaste: PES, PDS, PAK, PUK, ASX, PET, PDT, PUK extension,
''' PET/04, TCKE3, ASI31000): the assignments 1 and 2 of dialog_ami2_klingeltaste, and the label
''' kept in the button's myklingeltastenbezeichnungen under its myname.
''' </summary>
Public Class dialog_pes_klingel
    Inherits dialog_ami2_klingeltaste

    Private myowner As klingeltaste

    ''' <summary>Page of the slot (the base's startside).</summary>
    Public Property myside As Short
        Get
            Return startside
        End Get
        Set(ByVal value As Short)
            startside = value
        End Set
    End Property

    Public Sub New(ByVal owner As Control)
        MyBase.New(owner)
        myowner = owner
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)
        If myowner.myklingeltastenbezeichnungen.Contains(myowner.myname) Then
            tb_bezeichnung.Text = myowner.myklingeltastenbezeichnungen(myowner.myname)
        End If
    End Sub

    ''' <summary>
    ''' After OK, whose handler has written the slot, the label and the tooltip; on any close the
    ''' button loses its frame, and the base frees the key-editor lock.
    ''' </summary>
    Protected Overrides Sub OnFormClosed(ByVal e As System.Windows.Forms.FormClosedEventArgs)
        If DialogResult = System.Windows.Forms.DialogResult.OK Then
            If myowner.myklingeltastenbezeichnungen.Contains(myowner.myname) Then
                myowner.myklingeltastenbezeichnungen.Remove(myowner.myname)
            End If
            If tb_bezeichnung.Text <> "" Then
                myowner.myklingeltastenbezeichnungen.Add(tb_bezeichnung.Text, myowner.myname)
            End If
            myowner.addtooltip()
        End If
        myowner.isclicked = False
        myowner.Refresh()
        MyBase.OnFormClosed(e)
    End Sub
End Class
