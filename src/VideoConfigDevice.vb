''' <summary>
''' Models a device of maker 2 whose EEPROM image is held in o_stoarage and, for typ 2 with firmware
''' 338 or later and the erwtkisv setting on, in a second 256-byte storage o_stoarage2, which
''' videokonfiguration flags. Setting fw_version keeps the checksum flags of both storages in step.
''' show_me fills the storages from template files or from the device before it shows the dialog.
''' getchecksum folds the changed cells of both storages into a hex string.
''' </summary>
<Serializable()> _
Public Class VideoConfigDevice
    Inherits EepromDevice

    Public videokonfiguration As Boolean

    ''' <summary>
    ''' Checksums are switched on only for typ 2 with firmware 516 or later. For example, typ 2 with
    ''' 516 gives True, typ 2 with 515 gives False, and typ 1 with 600 gives False.
    ''' </summary>
    Overrides Property fw_version() As Short

        Get
            fw_version = MyBase.fw_version
        End Get
        Set(ByVal value As Short)
            MyBase.fw_version = value
            If value >= 516 And typ = 2 Then
                o_stoarage.haschecksum = True
                ' o_stoarage2 is Nothing when there is no video configuration, and it is still
                ' Nothing while the constructor runs the setter.
                If Not o_stoarage2 Is Nothing Then
                    o_stoarage2.haschecksum = True
                End If
            Else
                o_stoarage.haschecksum = False
                If Not o_stoarage2 Is Nothing Then
                    o_stoarage2.haschecksum = False
                End If
            End If
        End Set
    End Property


    Sub New(ByVal olddevice As obdavio_device, ByVal l_typ As Integer, Optional ByVal l_fw_version As Short = 4095)
        MyBase.New(olddevice)
        hersteller = 2
        ' typ must be assigned before fw_version, because the setter reads typ when it decides on
        ' checksums.
        typ = l_typ
        Me.fw_version = l_fw_version

        Select Case typ
            Case 1
                s_name = "TKIS:"
            Case 2
                s_name = "TKISV:"
                ' The second storage has 9 sides with virtual side 8 and is created only under
                ' these conditions. Otherwise videokonfiguration stays False.
                If fw_version >= 338 And My.Settings.erwtkisv = True Then
                    o_stoarage2 = New eeprom(Me, 256)
                    o_stoarage2.sides = 9
                    o_stoarage2.virtualside = 8
                    o_stoarage2.lenght2 = 256
                    videokonfiguration = True
                    ' This repeats the setter's rule, because the setter ran before o_stoarage2
                    ' existed and could not flag it.
                    If fw_version >= 516 Then
                        o_stoarage2.haschecksum = True
                    End If
                End If

        End Select

        icon = 13
    End Sub


    Public Overrides Function show_me() As Boolean
        Dim myfenster1 As dialog_belsavex_is = New dialog_belsavex_is
        myfenster1.myowner = Me
        set_mdi_client(myfenster1)

        If videokonfiguration Then
            ' With factory-state loading requested, an unselected main storage is filled from the
            ' templates by standard() and both storages are marked unchanged instead of being read
            ' later.
            If Not o_stoarage.selected And form_main.werkszustand_laden Then
                standard()
                o_stoarage.alles_unveraendert()
                o_stoarage2.alles_unveraendert()
                form_main.werkszustand_laden = True
            End If
            ' This reloads only the second storage's template. It covers the case where the main
            ' storage was selected but the second was not.
            If Not o_stoarage2.selected And form_main.werkszustand_laden Then
                o_stoarage2.c_eepromvalues(0).Clear()
                o_stoarage2.load_standard(Application.StartupPath + "\OBDAVIO Geraete\BELSAVEX_IS\belsavex_isv_s80.eep", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer")
                o_stoarage2.alles_unveraendert()
                form_main.werkszustand_laden = True
            End If
        End If

        ' Any storage still unselected is read from the device. If a read fails, the dialog is
        ' disposed and False is returned without showing it.
        If Not o_stoarage.selected Then
            If Not o_stoarage.load_from_device Then
                myfenster1.Dispose()
                Return False
            End If
        End If

        If videokonfiguration Then
            If Not o_stoarage2.selected Then
                If Not o_stoarage2.load_from_device Then
                    myfenster1.Dispose()
                    Return False
                End If
            End If
        End If

        myfenster1.Show()
        myfenster = myfenster1
        Return True
    End Function

    ''' <summary>
    ''' Without video configuration, only the main template is loaded and the old table 0 values are
    ''' not cleared first.
    ''' </summary>
    Overloads Overrides Sub standard()
        If videokonfiguration Then
            o_stoarage.c_eepromvalues(0).Clear()
            o_stoarage2.c_eepromvalues(0).Clear()
            o_stoarage.load_standard(Application.StartupPath + "\OBDAVIO Geraete\BELSAVEX_IS\belsavex_is.eep", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer")
            o_stoarage2.load_standard(Application.StartupPath + "\OBDAVIO Geraete\BELSAVEX_IS\belsavex_isv_s80.eep", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer")
        Else
            o_stoarage.load_standard(Application.StartupPath + "\OBDAVIO Geraete\BELSAVEX_IS\belsavex_is.eep", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer")
        End If
    End Sub


    Protected Overrides Sub sn_aendern(ByVal sn_neu As String)

        ' sn_neu is not used. Only a selected main storage is touched.
        If o_stoarage.b_selected = True Then
            o_stoarage.alles_geaendert(False)
        End If

    End Sub


    ''' <summary>
    ''' Returns an empty string below firmware 516. Otherwise it returns 8 hex digits built by XOR
    ''' over the cell values of both storages.
    ''' </summary>
    Function getchecksum()
        If fw_version < 516 Then
            Return ""
        End If
        Dim i As Short = 0
        Dim checksumme(3) As Byte
        Dim scheibe(3) As Byte
        checksumme(0) = 0
        checksumme(1) = 0
        checksumme(2) = 0
        checksumme(3) = 0
        Dim maximum As Short = 0
        Dim checksumme_val As String = ""
        ' The walk moves in steps of 4 while key i exists and reads up to four cells at positions
        ' i+1 to i+4. A missing key ends the walk.
        While (o_stoarage.c_eepromvalues(0).Contains(CStr(i)))
            Dim k As Short
            Dim changed_feld As Boolean = False
            Dim cell As memory_cell

            For k = 1 To 4
                If (o_stoarage.c_eepromvalues(0).Contains(CStr(i + k))) Then
                    cell = o_stoarage.c_eepromvalues(0).Item(i + k)
                    ' Once one cell in a group is changed, changed_feld stays True, so that cell
                    ' and every later cell in the group are XORed in.
                    If cell.b_changed Then
                        changed_feld = True
                    End If
                    scheibe(k - 1) = cell.value

                End If

                If changed_feld Then
                    checksumme(0) = checksumme(0) Xor scheibe(0)
                    checksumme(1) = checksumme(1) Xor scheibe(1)
                    checksumme(2) = checksumme(2) Xor scheibe(2)
                    checksumme(3) = checksumme(3) Xor scheibe(3)
                End If

                ' scheibe is cleared after each k, so each cell's value enters the XOR at most
                ' once.
                scheibe(0) = 0
                scheibe(1) = 0
                scheibe(2) = 0
                scheibe(3) = 0
            Next
            i = i + 4
        End While

        i = 0
        If Not o_stoarage2 Is Nothing Then
        ' All ten value tables of the second storage are scanned, each starting from 0.
        For maximum = 0 To 9
            i = 0
            While (o_stoarage2.c_eepromvalues(maximum).Contains(CStr(i)))
                Dim k As Short
                Dim changed_feld As Boolean = False
                Dim cell As memory_cell

                For k = 1 To 4
                    If (o_stoarage2.c_eepromvalues(maximum).Contains(CStr(i + k))) Then
                        cell = o_stoarage2.c_eepromvalues(maximum).Item(i + k)
                        If cell.b_changed Then
                            changed_feld = True
                        End If
                        scheibe(k - 1) = cell.value

                    End If

                    If changed_feld Then
                        checksumme(0) = checksumme(0) Xor scheibe(0)
                        checksumme(1) = checksumme(1) Xor scheibe(1)
                        checksumme(2) = checksumme(2) Xor scheibe(2)
                        checksumme(3) = checksumme(3) Xor scheibe(3)
                    End If

                    scheibe(0) = 0
                    scheibe(1) = 0
                    scheibe(2) = 0
                    scheibe(3) = 0
                Next
                i = i + 4
            End While
        Next
        End If


        ' Each byte is padded to two hex digits. For example, 10 becomes "0A" and 255 becomes
        ' "FF", so bytes 10, 255, 0, 1 give "0AFF0001".
        For i = 0 To 3
            checksumme_val = checksumme_val & Right("0" + Hex(checksumme(i)), 2)
        Next

        getchecksum = checksumme_val
    End Function
End Class
