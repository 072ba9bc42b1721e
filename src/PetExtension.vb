''' <summary>
''' Device extension for a PET whose settings live in two EEPROM images: the inherited o_stoarage
''' and the o_stoarage_ew_2 created here. Both constructors fill both images from the same PET.eep
''' default file. show_me opens a dialog_pet bound to this instance, and that dialog reads and
''' writes tasten and both storages.
''' </summary>
<Serializable()> _
Public Class PetExtension
    Inherits obdavio_erweiterung
    ''' <summary>
    ''' Index of the chosen key-count entry in the dialog's combo box, 0 to 8. The default 0 selects
    ''' the first entry, shown as 12 keys.
    ''' </summary>
    Public tasten As Short = 0
    ''' <summary>
    ''' Second EEPROM image. Buttons that klingeltaste_pet creates with a nonzero eeprom argument
    ''' use this image instead of o_stoarage.
    ''' </summary>
    Public o_stoarage_ew_2 As eeprom
    Public Sub New(ByVal l_myowner As Object)
        MyBase.New(l_myowner)
        Me.o_stoarage_ew_2 = New eeprom(Me, 128)
        Me.s_name = "PET"
        Me.o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\PES\PET\PET.eep", _
              "leer", _
              "leer", _
              "leer", _
              "leer", _
              "leer", _
              "leer", _
              "leer", _
              "leer", _
              "leer")
        ' Loaded from the same default file as o_stoarage.
        Me.o_stoarage_ew_2.load_standard(Application.StartupPath & "\OBDAVIO Geraete\PES\PET\PET.eep", _
              "leer", _
              "leer", _
              "leer", _
              "leer", _
              "leer", _
              "leer", _
              "leer", _
              "leer", _
              "leer")

    End Sub
    Public Sub New(ByVal l_myowner As obdavio_device, ByVal olddevice As obdavio_device)
        MyBase.New(l_myowner)
        Me.o_stoarage_ew_2 = New eeprom(Me, 128)
        ' The new name is the old device's name followed directly by its serial number.
        Me.s_name = olddevice.s_name & olddevice.serialnumber
        Me.o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\PES\PET\PET.eep", _
          "leer", _
          "leer", _
          "leer", _
          "leer", _
          "leer", _
          "leer", _
          "leer", _
          "leer", _
          "leer")
        Me.o_stoarage_ew_2.load_standard(Application.StartupPath & "\OBDAVIO Geraete\PES\PET\PET.eep", _
              "leer", _
              "leer", _
              "leer", _
              "leer", _
              "leer", _
              "leer", _
              "leer", _
              "leer", _
              "leer")

    End Sub
    Public Overrides Function show_me() As Boolean
        Dim new_dialog_pet As New dialog_pet
        new_dialog_pet.myowner = Me
        Me.set_mdi_client(new_dialog_pet)
        new_dialog_pet.Show()
        ' Kept in myfenster so the instance holds a reference to its open window.
        myfenster = new_dialog_pet
        Return True
    End Function
End Class
