' Represents a station whose grid of modules is shown in a dialog_ami_station window. The
' constructor takes over label, serial number and version from an existing device. show_me fills
' mymodule with icons for the ami_modul devices at the same as_address, then opens the window.
' mymodule is not serialized, and it is rebuilt from the project's device list whenever show_me
' finds it Nothing.
Imports System.Windows.Forms

<Serializable()> Public Class ami_station
    Inherits obdavio_device

   
    'allgemeine eigenschaften
    Public spalten As Byte
    Public zeilen As Byte

    Public as_address As Byte = 0

    <NonSerialized()> Public mymodule As New Collection  'objekte von dialog_ami_station.amimodulicon


    Public Sub New(ByVal olddevice As obdavio_device, ByVal name As String)
        MyBase.New()

        Me.s_label = olddevice.s_label
        Me.s_serialnumber = olddevice.serialnumber   'Seriennummer!
        Me.s_version = olddevice.version
        Me.i_treenode = 1
        Me.icon = 0
        Me.hersteller = 1

        Me.s_name = name
        spalten = 1
        zeilen = 1

    End Sub


    Public Overrides Function show_me() As Boolean
        Dim myfenster As dialog_ami_station = New dialog_ami_station

        ' A newly constructed station already holds an empty collection from its initializer, so
        ' this scan runs only when the field is Nothing, as after deserialization.
        If mymodule Is Nothing Then
            mymodule = New Collection

            For Each g As obdavio_device In myprojekt.geraeteliste

                If TypeOf g Is ami_modul Then
                    Dim h As ami_modul = g
                    If h.as_address = Me.as_address Then
                        ' Modules at position 0 or 255 on either axis get no icon.
                        If Not (h.y_position = 0 Or h.y_position = 255 Or h.x_position = 0 Or h.x_position = 255) Then
                            Dim myamimodulicon As dialog_ami_station.amimodulicon = New dialog_ami_station.amimodulicon("Modul " + h.serialnumber, h.x_position, h.y_position, 40, myfenster)
                            myamimodulicon.myamimodul = h
                            ' The key joins the icon's i and j, for example "2x3". A second module
                            ' on the same cell makes Collection.Add throw.
                            mymodule.Add(myamimodulicon, CStr(myamimodulicon.i) + "x" + CStr(myamimodulicon.j))
                        End If
                    End If
                End If
            Next

        End If



        myfenster.myowner = Me
        set_mdi_client(myfenster)

        myfenster.Show()

        Me.myfenster = myfenster

        Return True

    End Function

    Public Overrides Sub standard()

    End Sub

    Protected Overrides Sub sn_aendern(ByVal sn_neu As String)
        Dim mystring As String
        mystring = set_string(805, "Änderung der Seriennummer nicht möglich")

        MessageBox.Show(mystring)   'Änderung der Seriennummer nicht möglich


    End Sub

    Public Overrides Function GetName() As String
        ' A station named "S" at address 5 gives "SAS5".
        GetName = s_name + "AS" + CStr(as_address)
    End Function

End Class
