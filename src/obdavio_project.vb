' Holds one bus configuration (its device list, access-card key lists, password, name and the
' version of the program that created it) and builds the tree for it shown in the main window.
' mytree copies the devices, sorts them by numeric serial number and filters them by the settings
' and the AMI module rules. It then hangs each shown device, its AMI sub-modules and its numbered
' extensions under one of five category nodes. Clone makes a deep copy through binary
' serialization, and obdavio_project_binder limits which types a serialized project may name.
' Option Compare Text makes the = string comparisons here case-insensitive.
Option Compare Text

<Serializable()>
Public Class obdavio_project
    Public datei As String = ""
    Private b_veraendert As Boolean = False
    Private s_kennwort As String 'Kennwort für diese Konfiguration
    Public s_name As String
    Public geraeteliste As New Collection   'Liste mit allen OBDAVIO-Geräten  (Busteilnehmern)
    Public AC_Keylist As New Collection     'Liste mit allen Zutrittskrteninformationen 
    Public AC_M_Keylist As New Collection 'liste mit allen Zutrittskrteninformationen für AMI modul service calls Bit0- einlernen Bit1 ausgelernt
    ''' <summary>
    ''' Major, Minor and Build of the running application, filled in New; each part has to fit in a
    ''' byte (0–255) for the assignment there to succeed.
    ''' </summary>
    Public configoversion(2) As Byte


    Public Sub New(ByVal l_s_name As String, ByVal l_s_kennwort As String)
        s_kennwort = l_s_kennwort
        s_name = l_s_name
        configoversion(0) = My.Application.Info.Version.Major
        configoversion(1) = My.Application.Info.Version.Minor
        configoversion(2) = My.Application.Info.Version.Build
    End Sub

    ''' <summary>
    ''' Builds a fresh root node on every call and does not touch any existing tree, but it writes
    ''' back to the model: extension numbers, empty childs collections and form_main.aktNode.
    ''' </summary>
    Public Function mytree() As TreeNode
        Dim locnode As New TreeNode
        Dim item As obdavio_device
        Dim erw_item As obdavio_erweiterung
        Dim b_display As Boolean
        ' The five categories are added in a fixed order so that indices 0–4 match the values
        ' devices carry in i_treenode; a shown device with any other i_treenode fails at
        ' locnode.Nodes(item.i_treenode).
        locnode.Nodes.Add(set_string(613, "Innenstationen"))
        locnode.Nodes.Item(0).ImageIndex = 7
        locnode.Nodes.Item(0).SelectedImageIndex = 7
        locnode.Nodes.Add(set_string(614, "Außenstationen"))
        locnode.Nodes.Item(1).ImageIndex = 0
        locnode.Nodes.Item(1).SelectedImageIndex = 0
        locnode.Nodes.Add(set_string(12, "Funktionserweiterungen"))
        locnode.Nodes.Item(2).ImageIndex = 4
        locnode.Nodes.Item(2).SelectedImageIndex = 4


        locnode.Nodes.Add(set_string(643, "Netzgeräte"))
        locnode.Nodes.Item(3).ImageIndex = 10
        locnode.Nodes.Item(3).SelectedImageIndex = 10


        locnode.Nodes.Add(set_string(728, "Zutrittskontrolle"))
        locnode.Nodes.Item(4).ImageIndex = 0
        locnode.Nodes.Item(4).SelectedImageIndex = 0

        ' Computed over the whole list before the display loop, because the AMI hiding rule below
        ' only applies when at least one Ami11110Module exists.
        Dim bfound As Boolean = False

        Dim tmp_list As New List(Of obdavio_device)
        'liste sortieren
        For Each item In geraeteliste
            tmp_list.Add(item)
            If item.GetType Is GetType(Ami11110Module) Then bfound = True
        Next

        ' Sorting a copy leaves geraeteliste in its stored order.
        tmp_list.Sort(New Comparison(Of obdavio_device)(AddressOf SortGeraetelist))
        For Each item In tmp_list
            b_display = False
            'check HW/SW FILTER
            If (My.Settings.belsavex And My.Settings.obdavio) Or (item.i_treenode = 3) Then
                b_display = True
            ElseIf My.Settings.obdavio Then    'OBDAVIO aktiv only
                If item.hersteller <> 2 Then
                    b_display = True
                End If
            Else
                If My.Settings.belsavex AndAlso (item.hersteller = 2 Or item.hersteller = 3) Then b_display = True
            End If
            ' Class "3" items stay visible only if their direct base type is obdavio_erweiterung
            ' and they have no owner.
            If item.s_class = "3" Then
                If item.GetType.BaseType Is GetType(obdavio_erweiterung) Then
                    If CType(item, obdavio_erweiterung).myowner IsNot Nothing Then b_display = False
                Else : b_display = False
                End If
            End If
            ' Only types whose direct base is ami_modul are checked. Those with a base module are
            ' always hidden. When showAmiModul is off and an Ami11110Module exists, all but
            ' Ami11110Module and TcuDevice are hidden too, and each is counted on the open search
            ' form.
            If item.GetType.BaseType Is GetType(ami_modul) Then
                If CType(item, ami_modul).myBaseModul > 0 Then b_display = False
                If Not (My.Settings.showAmiModul) Then
                    If bfound Then
                        If Not (item.GetType Is GetType(Ami11110Module) Or item.GetType Is GetType(TcuDevice)) Then
                            b_display = False
                            If form_main.searchForm IsNot Nothing Then
                                form_main.searchForm.increment_hide()
                            End If
                        End If
                    End If
                End If
            End If

            If b_display = True Then
                locnode.Nodes(item.i_treenode).Nodes.Add(item.GetName()) 'add device name to treelist
                locnode.Nodes(item.i_treenode).LastNode.Tag = item 'referenz auf das gerät an die Node übergeben
                locnode.Nodes(item.i_treenode).LastNode.ToolTipText = item.bezeichung 'tooltip setzene

                locnode.Nodes(item.i_treenode).LastNode.ImageIndex = item.icon 'icon setzene
                locnode.Nodes(item.i_treenode).LastNode.SelectedImageIndex = item.icon ' icon setzen
                ' Status a or g gives blue when selected and teal otherwise, e gives red, and any
                ' other status keeps the default color.
                Select Case item.o_stoarage.Status
                    Case "a"c, "g"c
                        If item.o_stoarage.b_selected Then
                            locnode.Nodes(item.i_treenode).LastNode.ForeColor = Color.Blue
                        Else
                            locnode.Nodes(item.i_treenode).LastNode.ForeColor = Color.FromArgb(39, 160, 190)
                        End If
                    Case "e"c
                        locnode.Nodes(item.i_treenode).LastNode.ForeColor = Color.Red
                End Select
                ' A second storage in error turns the node red even when the first one is fine.
                If item.o_stoarage2 IsNot Nothing Then
                    If item.o_stoarage2.Status = "e" Then locnode.Nodes(item.i_treenode).LastNode.ForeColor = Color.Red
                End If
                'anzeige der ami11110 modulinhalte
                If item.GetType Is GetType(Ami11110Module) Then
                    ' Sub-modules of an Ami11110Module are listed as its child nodes.
                    For Each moduleitem As dialog_ami11110.modulitem In CType(item, Ami11110Module).mymoduls
                        locnode.Nodes(item.i_treenode).LastNode.Nodes.Add(moduleitem.mydevice.GetName()) 'add device name to treelist
                        locnode.Nodes(item.i_treenode).LastNode.LastNode.Tag = moduleitem.mydevice 'referenz auf das gerät an die Node übergeben
                        locnode.Nodes(item.i_treenode).LastNode.LastNode.ToolTipText = moduleitem.mydevice.bezeichung 'tooltip setzene
                        locnode.Nodes(item.i_treenode).LastNode.LastNode.ImageIndex = moduleitem.mydevice.icon 'icon setzene
                        locnode.Nodes(item.i_treenode).LastNode.LastNode.SelectedImageIndex = moduleitem.mydevice.icon ' icon setzen
                        Select Case moduleitem.mydevice.o_stoarage.Status
                            Case "a"c, "g"c
                                ' The blue or teal choice follows the parent module's selection,
                                ' not the sub-module's.
                                If item.o_stoarage.b_selected Then
                                    locnode.Nodes(item.i_treenode).LastNode.LastNode.ForeColor = Color.Blue
                                Else
                                    locnode.Nodes(item.i_treenode).LastNode.LastNode.ForeColor = Color.FromArgb(39, 160, 190)
                                End If
                            Case "e"c
                                locnode.Nodes(item.i_treenode).LastNode.LastNode.ForeColor = Color.Red
                        End Select
                    Next
                End If

                'Hierarchie
                If item.childs IsNot Nothing Then
                    If item.childs.Count > 0 Then
                        ' Numbers restart at 1 for each device and are written into each
                        ' extension's Number. A noNumber extension only drops the "n. " prefix and
                        ' still uses up a number, so three extensions with the middle one
                        ' unnumbered show as "1.", name and "3.".
                        Dim ser_nr As Integer = 1
                        For Each erw_item In item.childs
                            erw_item.Number = ser_nr
                            If erw_item.noNumber Then
                                locnode.Nodes(item.i_treenode).LastNode.Nodes.Add(erw_item.GetName()) 'add device name to treelist
                            Else : locnode.Nodes(item.i_treenode).LastNode.Nodes.Add(ser_nr & ". " & erw_item.GetName()) 'add device name to treelist

                            End If
                            locnode.Nodes(item.i_treenode).LastNode.LastNode.Tag = erw_item 'referenz auf das gerät an die Node übergeben
                            locnode.Nodes(item.i_treenode).LastNode.LastNode.ToolTipText = erw_item.bezeichung 'tooltip setzene
                            ' Extensions take the parent device's icon, not their own.
                            locnode.Nodes(item.i_treenode).LastNode.LastNode.ImageIndex = item.icon 'icon setzene
                            locnode.Nodes(item.i_treenode).LastNode.LastNode.SelectedImageIndex = item.icon ' icon setzen
                            ' Only extensions with an EEPROM get the serial number appended and a
                            ' status color.
                            If erw_item.haseeprom Then
                                locnode.Nodes(item.i_treenode).LastNode.LastNode.Text += erw_item.serialnumber 'name inkl. Sereinnummer anzeigen
                                Select Case erw_item.o_stoarage.Status
                                    Case "a"c, "g"c
                                        If item.o_stoarage.b_selected Then
                                            locnode.Nodes(item.i_treenode).LastNode.LastNode.ForeColor = Color.Blue
                                        Else
                                            locnode.Nodes(item.i_treenode).LastNode.LastNode.ForeColor = Color.FromArgb(39, 160, 190)
                                        End If
                                    Case "e"c
                                        locnode.Nodes(item.i_treenode).LastNode.LastNode.ForeColor = Color.Red
                                End Select

                            End If
                            ser_nr += 1

                        Next
                    End If
                Else
                    ' Displayed devices without a childs collection get an empty one, so later
                    ' code can count it.
                    item.childs = New Collection
                End If
                ' Matches by node text, so the main window's current node is pointed at its
                ' counterpart in the rebuilt tree. With duplicate texts, the last matching device
                ' wins.
                If form_main.aktNode IsNot Nothing AndAlso locnode.Nodes(item.i_treenode).LastNode.ToString = form_main.aktNode.ToString Then
                    form_main.aktNode = locnode.Nodes(item.i_treenode).LastNode
                End If

            End If
        Next
        ' The root carries the project itself, and each device node carries its device.
        locnode.Tag = Me

        locnode.Text = "BUS"
        Return locnode
    End Function


    ''' <summary>
    ''' Clears is_visible on every device in geraeteliste.
    ''' </summary>
    Public Sub prepare2store()
        For Each item As obdavio_device In geraeteliste
            item.is_visible = False
        Next

    End Sub

    Public Function Clone() As Object

        ' Deep copy: every object reachable from the project must be serializable or Serialize
        ' throws.
        Dim format As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter()
        Dim str As New IO.MemoryStream
        format.Serialize(str, Me)
        str.Flush()
        ' The stream has to be rewound before Deserialize can read back what was just written.
        str.Position = 0
        Return format.Deserialize(str)

    End Function

    ''' <summary>
    ''' Orders devices by serialnumber converted with CInt, so "3" sorts before "12"; a value CInt
    ''' cannot convert throws during the sort.
    ''' </summary>
    Private Shared Function SortGeraetelist(ByVal x As obdavio_device, ByVal y As obdavio_device) As Integer
        Dim result As Integer = CInt(x.serialnumber).CompareTo(CInt(y.serialnumber))
        If result <> 0 Then
            SortGeraetelist = result
        Else
            ' This repeats the first comparison, so equal serial numbers return 0, and List.Sort
            ' keeps no fixed order between them.
            SortGeraetelist = CInt(x.serialnumber).CompareTo(CInt(y.serialnumber))
        End If
    End Function
End Class

''' <summary>
''' Binds the types that a project file names: this program's own, and the framework's Collection
''' and Bitmap that projects hold (values, strings and arrays need no binding). Any other type is
''' refused, so a project file from elsewhere builds no other objects when it is opened.
''' </summary>
Public Class obdavio_project_binder
    Inherits System.Runtime.Serialization.SerializationBinder

    Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As Type
        ' Type.GetType returns Nothing for a name it cannot resolve, and that case falls through
        ' to the exception.
        Dim typ As Type = Type.GetType(typeName & ", " & assemblyName)
        ' The check is made on the resolved type's own assembly, not on the assembly name given in
        ' the file.
        If typ IsNot Nothing AndAlso (typ.Assembly Is GetType(obdavio_project).Assembly OrElse typ Is GetType(Collection) OrElse typ Is GetType(Bitmap)) Then Return typ
        Throw New System.Runtime.Serialization.SerializationException(typeName)
    End Function
End Class
