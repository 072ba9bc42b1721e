''' <summary>
''' Drop-down list of ring tone names that can play the selected tone's .wav file; each name comes
''' from set_string by number, with a German default. The list and the sound folder are chosen by
''' the last loader called: LoadStandardTones (after set_belsavex or set_obdavio) or one of the init
''' methods. Play builds the file path from the application startup path, that folder, the selected
''' index plus one and the .wav extension. It skips indexes at or above a limit that depends on
''' belsavex and anzahlitems.
''' </summary>
Public Class rufton_cb
    Inherits ComboBox

    Private belsavex As Boolean = False
    Private lw As Boolean = False
    ''' <summary>
    ''' Upper bound on the indexes Play will sound when belsavex is off. It starts at 13, the size
    ''' of the OBDAVIO list, and only initivh3222 changes it, to 7.
    ''' </summary>
    Private anzahlitems As Short = 13
    ''' <summary>
    ''' Folder and file prefix appended to Application.StartupPath; each loader sets it together
    ''' with the list.
    ''' </summary>
    Private ringtonedirectory As String
    Private type As String = ".wav"
    
    Public Sub New()
        ' DropDownList keeps the user from typing names, so only listed tones can be chosen.
        DropDownStyle = ComboBoxStyle.DropDownList
    End Sub

    ''' <summary>
    ''' belsavex selects the Klingelton list in LoadStandardTones. lw drops the "Individueller Ton"
    ''' entry.
    ''' </summary>
    Public Sub set_belsavex(Optional ByVal tkmlw As Boolean = False)
        ' Besides choosing the list, belsavex makes Play accept any index below 16 instead of
        ' anzahlitems.
        belsavex = True
        lw = tkmlw
    End Sub

    Public Sub set_obdavio()
        ' lw is left as it is; it is read only in the belsavex branch of LoadStandardTones.
        belsavex = False
    End Sub

    Public Overrides Property SelectedIndex() As Integer
        Get
            Return MyBase.SelectedIndex
        End Get
        Set(ByVal value As Integer)
            ' Indexes at or beyond Items.Count are ignored instead of raising, so an index stored
            ' for a longer list can be set without checking it first. Smaller values go to the
            ' base setter unchanged.
            If value < Items.Count Then MyBase.SelectedIndex = value
        End Set
    End Property
    Sub LoadStandardTones()
        ' Clears first, so repeated calls replace the list rather than append to it.
        Items.Clear()
        If belsavex Then
            Items.Add(set_string(1068, "Klingelton 1"))
            Items.Add(set_string(1069, "Klingelton 2"))
            Items.Add(set_string(1070, "Klingelton 3"))
            Items.Add(set_string(1071, "Klingelton 4"))
            Items.Add(set_string(1072, "Klingelton 5"))
            Items.Add(set_string(1073, "Klingelton 6"))
            Items.Add(set_string(1074, "Klingelton 7"))
            Items.Add(set_string(1075, "Klingelton 8"))
            Items.Add(set_string(1076, "Klingelton 9"))
            Items.Add(set_string(1077, "Klingelton 10"))
            Items.Add(set_string(1078, "Klingelton 11"))
            Items.Add(set_string(1079, "Klingelton 12"))
            Items.Add(set_string(1080, "Klingelton 13"))
            Items.Add(set_string(1081, "Klingelton 14"))
            Items.Add(set_string(1082, "Klingelton 15"))
            If lw = False Then Items.Add(set_string(1083, "Individueller Ton"))
            ' For belsavex, index 2 plays startup path & "\Ruftoene2\RT3.wav".
            ringtonedirectory = "\Ruftoene2\RT"
        Else
            Items.Add(set_string(139, "Alphaton 1"))
            Items.Add(set_string(140, "Alphaton 2"))
            Items.Add(set_string(141, "Alphaton 3"))
            Items.Add(set_string(142, "Alphaton 4"))
            Items.Add(set_string(143, "Alphaton 5"))
            Items.Add(set_string(144, "Alphaton 6"))
            Items.Add(set_string(145, "Gong einfach"))
            Items.Add(set_string(593, "Gongton zweifach 1"))
            Items.Add(set_string(594, "Gongton zweifach 2"))
            Items.Add(set_string(595, "Gongton dreifach"))
            Items.Add(set_string(149, "Alphaton dreifach"))
            Items.Add(set_string(596, "Gongton vierfach 1"))
            Items.Add(set_string(597, "Gongton vierfach 2"))
            ' With 13 entries here and anzahlitems at 13, index 12 plays ...\Ruftoene\RT13.wav.
            ringtonedirectory = "\Ruftoene\RT"
        End If
    End Sub

    ''' <summary>
    ''' Alphaton dreifach sits at index 6 here, not 10 as in LoadStandardTones. Its file number
    ''' follows this order. belsavex and anzahlitems are left as they were.
    ''' </summary>
    Sub initecoos()
        Items.Clear()

         
            Items.Add(set_string(139, "Alphaton 1"))
            Items.Add(set_string(140, "Alphaton 2"))
            Items.Add(set_string(141, "Alphaton 3"))
            Items.Add(set_string(142, "Alphaton 4"))
            Items.Add(set_string(143, "Alphaton 5"))
            Items.Add(set_string(144, "Alphaton 6"))
            Items.Add(set_string(149, "Alphaton dreifach"))
            Items.Add(set_string(145, "Gong einfach"))
            Items.Add(set_string(593, "Gongton zweifach 1"))
            Items.Add(set_string(594, "Gongton zweifach 2"))
            Items.Add(set_string(595, "Gongton dreifach"))
            Items.Add(set_string(596, "Gongton vierfach 1"))
            Items.Add(set_string(597, "Gongton vierfach 2"))
            ringtonedirectory = "\OBDAVIO Geraete\ECOOS\Ruftoene\RT"

    End Sub
    Sub initivh3222()
        Items.Clear()


        Items.Add(set_string(139, "Alphaton 1"))
        Items.Add(set_string(140, "Alphaton 2"))
        Items.Add(set_string(141, "Alphaton 3"))
        Items.Add(set_string(142, "Alphaton 4"))
        Items.Add(set_string(143, "Alphaton 5"))
        Items.Add(set_string(144, "Alphaton 6"))
        Items.Add(set_string(149, "Alphaton dreifach"))

        ringtonedirectory = "\OBDAVIO Geraete\IVH3222\Ruftoene\RT"
        ' Limits Play to the seven entries above; no other loader sets it back to 13.
        anzahlitems = 7

    End Sub
    Sub initsky()
        Items.Clear()
        ' Neither this nor the other device init methods touch belsavex, so Play's index limit
        ' still follows the last set_belsavex or set_obdavio call.
        Items.Add(set_string(1068, "Klingelton 1"))
        Items.Add(set_string(1069, "Klingelton 2"))
        Items.Add(set_string(1070, "Klingelton 3"))
        Items.Add(set_string(1071, "Klingelton 4"))
        Items.Add(set_string(1072, "Klingelton 5"))
        Items.Add(set_string(1073, "Klingelton 6"))
        Items.Add(set_string(1074, "Klingelton 7"))
        Items.Add(set_string(1075, "Klingelton 8"))
        Items.Add(set_string(1076, "Klingelton 9"))
        Items.Add(set_string(1077, "Klingelton 10"))
        Items.Add(set_string(1078, "Klingelton 11"))
        Items.Add(set_string(1079, "Klingelton 12"))
        Items.Add(set_string(1080, "Klingelton 13"))
        ringtonedirectory = "\OBDAVIO Geraete\SKY\Ruftoene\RT"
    End Sub
    Sub initish3030()
        Items.Clear()
        Items.Add(set_string(1068, "Klingelton 1"))
        Items.Add(set_string(1069, "Klingelton 2"))
        Items.Add(set_string(1070, "Klingelton 3"))
        Items.Add(set_string(1071, "Klingelton 4"))
        Items.Add(set_string(1072, "Klingelton 5"))
        Items.Add(set_string(1073, "Klingelton 6"))
        Items.Add(set_string(1074, "Klingelton 7"))
        Items.Add(set_string(1075, "Klingelton 8"))
        Items.Add(set_string(1076, "Klingelton 9"))
        Items.Add(set_string(1077, "Klingelton 10"))
        Items.Add(set_string(1078, "Klingelton 11"))
        Items.Add(set_string(1079, "Klingelton 12"))
        Items.Add(set_string(1080, "Klingelton 13"))
        ringtonedirectory = "\OBDAVIO Geraete\ISH3030\Ruftoene\RT"
    End Sub
    Sub initisw5010()
        Items.Clear()
        Items.Add(set_string(1068, "Klingelton 1"))
        Items.Add(set_string(1069, "Klingelton 2"))
        Items.Add(set_string(1070, "Klingelton 3"))
        Items.Add(set_string(1071, "Klingelton 4"))
        Items.Add(set_string(1072, "Klingelton 5"))
        Items.Add(set_string(1073, "Klingelton 6"))
        Items.Add(set_string(1074, "Klingelton 7"))
        Items.Add(set_string(1075, "Klingelton 8"))
        Items.Add(set_string(1076, "Klingelton 9"))
        Items.Add(set_string(1077, "Klingelton 10"))
        Items.Add(set_string(1078, "Klingelton 11"))
        Items.Add(set_string(1079, "Klingelton 12"))
        Items.Add(set_string(1080, "Klingelton 13"))
        ' This folder has no RT prefix, so index 2 plays ...\ISW5x10\Ruftoene\3.wav.
        ringtonedirectory = "\OBDAVIO Geraete\ISW5x10\Ruftoene\"
    End Sub
    Sub Play()
        If Me.SelectedIndex <> -1 Then
            ' SoundPlayer.Play loads and plays the file without waiting for it to finish, so Play
            ' returns at once.
            Dim sp As New System.Media.SoundPlayer()
            If belsavex Then
                ' Indexes 0 to 15 cover up to the 16 items LoadStandardTones adds for belsavex.
                If SelectedIndex < 16 Then
                    sp.SoundLocation = Application.StartupPath & ringtonedirectory & SelectedIndex + 1 & type
                    sp.Play()
                End If
            Else
                If SelectedIndex < anzahlitems Then
                    ' SelectedIndex + 1 is numeric addition evaluated before the string
                    ' concatenation, so index 0 names file 1.
                    sp.SoundLocation = Application.StartupPath & ringtonedirectory & SelectedIndex + 1 & type
                    sp.Play()
                End If
            End If
        Else
            ' With nothing selected, the user gets a message from set_string instead of a sound.
            MessageBox.Show(set_string(1084, "Bitte einen Rufton auswählen"))
        End If
    End Sub

End Class
