''' <summary>
''' Represents an extension device attached to an owner device; the constructor sets serial number,
''' version and class to "0", hides it and marks it as recognized. Showing it also shows the owner
''' first, and it is displayed only while the owner is visible. Its dialogs open maximized inside
''' form_main, titled with project, owner, extension number and name.
''' </summary>
<Serializable()> Public Class obdavio_erweiterung
    Inherits obdavio_device
    Public myowner As obdavio_device
    Public myklingeltastenbezeichnungen = New Collection
    Public Number As Integer = 1
    Public haseeprom As Boolean = False
    Public noNumber As Boolean = False
    Public Sub New(ByVal l_myowner As obdavio_device)

        Me.s_serialnumber = "0"
        Me.s_version = "0"
        Me.s_class = "0"
        Me.is_visible = False
        Me.erkannt = True
        Me.myowner = l_myowner
    End Sub

    Public Overrides Sub set_mdi_client(ByVal mydialog As Form)
        mydialog.MdiParent = form_main
        mydialog.Text = Me.myprojekt.s_name & ":" & Me.myowner.GetName() & ":" & Me.Number & ". " & Me.GetName()
        mydialog.MaximizeBox = True
        mydialog.WindowState = FormWindowState.Maximized
        mydialog.AutoScroll = True
    End Sub

    Public Shadows Function GetName() As String
        GetName = Me.s_name
    End Function

    Public Overrides Sub display(ByVal l_myprojekt As obdavio_project)
        If Me.myowner Is Nothing Then
            MyBase.display(l_myprojekt)
            Exit Sub
        End If
        Me.myowner.display(l_myprojekt)
        If myowner.is_visible Then MyBase.display(l_myprojekt)

    End Sub
End Class
