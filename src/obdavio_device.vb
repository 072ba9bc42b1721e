' Holds one device of a project: its serial number, class code, version strings, a storage object,
' child extensions and the configuration window built for it. display sets the project, opens the
' window through show_me and sets the main form's monitor buttons, and set_mdi_client turns a
' dialog into a maximized MDI child of form_main. printMe walks that window's controls recursively
' and builds a text printout, using the nested printstring type for two-column lines and wrapped
' notes. Clone makes a deep copy by a binary serialization round trip, and setting serialnumber
' runs the overridable sn_aendern hook. Option Compare Text makes every = and Select Case string
' comparison in the file case-insensitive, so a class code "b" matches "B" and a tag "DontPrint"
' counts as "dontprint".
Option Compare Text

<Serializable()> Public Class obdavio_device
    Implements ICloneable
    ''' <summary>
    ''' Written directly by the constructors and copyfields, so only assignments through
    ''' serialnumber run sn_aendern.
    ''' </summary>
    Protected s_serialnumber As String
    Protected s_version As String
    Public hersteller As Integer = 0
    ''' <summary>
    ''' The first character is returned by version, and the code picks i_treenode in the
    ''' three-argument constructor and the result of treenumber.
    ''' </summary>
    Public s_class As String
    Public s_label As String = ""
    ''' <summary>
    ''' Backing field of is_visible; writing it directly skips closing the child windows.
    ''' </summary>
    Private b_visible As Boolean
    Public hw_version As String = ""
    Public sw_version As String = ""
    Private my_fw_version As Short = 0
    'steuerfelder
    Public grundzustand As Boolean = False
    ''' <summary>
    ''' Index of the child node under TreeView1.Nodes(0).Nodes(0).Nodes(0) whose text printMe prints
    ''' as the device type; display enables the indoor monitor button when it is 0.
    ''' </summary>
    Public i_treenode As Short = 2
    Public myprojekt As obdavio_project
    ''' <summary>
    ''' Both constructors set this back to False, so the True initializer has no lasting effect.
    ''' </summary>
    Public erkannt As Boolean = True
    Public icon As Short = 12
    'Eigenschaften für suche nach patch und erweiterungen für oberfläche
    Public p1 As Short = 0
    ''' <summary>
    ''' Typed Object and joined into the printout header with &amp;, so any value prints through its
    ''' string conversion.
    ''' </summary>
    Public bezeichung As Object = ""
    Public bemerkung As Object = ""
    ''' <summary>
    ''' Accumulates printout text: a String converts to it and back implicitly, &amp; returns a new
    ''' instance, and the two write-only setters append to the instance itself.
    ''' </summary>
    Private Class printstring
        Dim _value As String
        ''' <summary>
        ''' Pads the current last line with spaces, then appends the value as a second column. With
        ''' no line break yet, LastIndexOf gives -1, so "Projekt: " (9 characters) is padded to 29.
        ''' After a two-character vbNewLine, a 13-character label is padded to 28. A line already
        ''' that long gets no padding.
        ''' </summary>
        Public WriteOnly Property spalte2 As String
            Set(ByVal value As String)
                Do Until _value.Length - _value.LastIndexOf(vbNewLine) >= 30
                    _value &= " "
                Loop
                _value &= value
            End Set
        End Property
        ''' <summary>
        ''' Appends text, rewrapping long lines; printMe always passes text ending in two line
        ''' breaks, so the split branch runs there.
        ''' </summary>
        Public WriteOnly Property mehrzeilig As String
            Set(ByVal value As String)
                If value.Contains(vbNewLine) Then
                    ' StringSplitOptions.None keeps empty entries, so blank lines survive; an
                    ' empty note plus two line breaks splits into three empty strings and yields
                    ' two line breaks.
                    Dim liste = value.Split(New String() {vbNewLine}, StringSplitOptions.None)
                    For i As Short = 0 To liste.Length - 1
                        ' Breaks each line longer than 50 characters at the last space within its
                        ' first 50 characters, or at its first space if there is none there; that
                        ' space is dropped and the rest is carried to the next line.
                        While liste(i).Length > 50 And liste(i).Contains(" ")
                            Dim position As Short = liste(i).Substring(0, 50).LastIndexOf(" ")
                            If position < 0 Then position = liste(i).IndexOf(" ")
                            _value &= liste(i).Substring(0, position) & vbNewLine
                            liste(i) = liste(i).Substring(position + 1)
                        End While
                        _value &= liste(i)
                        ' A break is added between pieces but not after the last one, so the count
                        ' of line breaks stays the same as in the input.
                        If i < liste.Length - 1 Then _value &= vbNewLine
                    Next
                Else
                    While value.Length > 500 And value.Contains(" ")
                        Dim position As Short = value.Substring(0, 500).LastIndexOf(" ")
                        _value &= value.Substring(0, position) & vbNewLine
                        value = value.Substring(position + 1)
                    End While
                End If
            End Set
        End Property
        Public Sub New(ByVal value As String)
            _value = value
        End Sub
        ''' <summary>
        ''' Lets printMe return r as a String.
        ''' </summary>
        Public Shared Widening Operator CType(ByVal d As printstring) As String
            Return d._value
        End Operator
        ''' <summary>
        ''' Allows a printstring to be initialised from a string literal, as printMe does with "".
        ''' </summary>
        Public Shared Widening Operator CType(ByVal d As String) As printstring
            Return New printstring(d)
        End Operator
        ''' <summary>
        ''' Builds a new instance, so r &amp;= x rebinds r, while spalte2 and mehrzeilig change r
        ''' itself.
        ''' </summary>
        Public Shared Operator &(ByVal s1 As printstring, ByVal s2 As String) As printstring
            Return New printstring(s1._value & s2)
        End Operator
    End Class
    ' geräteinfo damit die verschiedenen Block kompatible Methoden benutzen
    'Weiteres
    Public childs As New Collection
    ''' <summary>
    ''' Excluded from serialization, and deserialization runs no field initializers, so a copy made
    ''' by Clone has this field as Nothing.
    ''' </summary>
    <NonSerialized()> Public myfenster As New Form 'Referenz auf die eigenen Konfig-Fenster
    ''' <summary>
    ''' Created with this device and 128; sn_aendern checks its b_selected flag.
    ''' </summary>
    Public o_stoarage As New eeprom(Me, 128)
    Public o_stoarage2 As eeprom
    ' umbennennen
    Public s_name As String = "SN:"

    ''' <summary>
    ''' copyfields sets this through the property, so an override on the target device applies.
    ''' </summary>
    Public Overridable Property fw_version() As Short
        Get
            fw_version = my_fw_version
        End Get
        Set(value As Short)
            my_fw_version = value
        End Set
    End Property

    Public Property is_visible As Boolean
        Get
            Return b_visible
        End Get
        Set(value As Boolean)
            ' Hiding a device also closes every visible child window and marks that child hidden.
            ' If closing fails, this is only written to the console and the child is still marked
            ' hidden. Every entry in childs must be a obdavio_erweiterung, or the loop's cast
            ' throws.
            If value = False And childs.Count > 0 Then
                For Each child As obdavio_erweiterung In childs
                    If child.is_visible Then
                        Try
                            child.myfenster.Close()
                        Catch ex As Exception
                            Console.WriteLine(set_string(1087, "kann Fenster nicht schließen"))
                        End Try
                        child.is_visible = False
                    End If
                Next
            End If
            ' Stored after the children are handled, so children are closed before the device
            ' counts as hidden.
            b_visible = value
        End Set
    End Property

    Public Property serialnumber() As String
        Get
            Return s_serialnumber
        End Get
        Set(ByVal value As String)
            s_serialnumber = value
            ' Called after the field is updated, so the hook already sees the new value through
            ' serialnumber.
            sn_aendern(value)
        End Set
    End Property

    Public ReadOnly Property version() As Char
        Get
            ' Requires s_class to be at least one character long; an empty string makes Substring
            ' throw.
            Return CType(Me.s_class.Substring(0, 1), Char)
        End Get
    End Property
    ''' <summary>
    ''' Class "0" is set here, but i_treenode keeps its default of 2 because only the other
    ''' constructor maps the class code.
    ''' </summary>
    Public Sub New()

        s_serialnumber = "0"
        s_version = "0"
        s_class = "0"
        ' Goes through the property; childs is still empty here, so only the flag is set.
        Me.is_visible = False
        erkannt = False
    End Sub

    Public Sub New(ByVal l_i_serialnumber As String, ByVal l_s_version As String, ByVal l_s_class As String)

        ' Maps the class code to a tree node index, e.g. "2" gives 1 and "6" gives 2. Codes not
        ' listed keep the default 2, and "b" matches "B" under Option Compare Text.
        Select Case l_s_class
            Case "0"
                i_treenode = 0
            Case "1"
                i_treenode = 0
            Case "2"
                i_treenode = 1
            Case "6"
                i_treenode = 2
            Case "4"
                i_treenode = 3
            Case "B"
                i_treenode = 4
            Case Else
        End Select

        s_serialnumber = l_i_serialnumber
        s_version = l_s_version
        s_class = l_s_class

        Me.is_visible = False
        erkannt = False
    End Sub

    Public Overridable Sub CleanUp()

    End Sub


    ''' <summary>
    ''' Disables both monitor buttons and shows a wait cursor while the window opens. If the device
    ''' is hidden, it asks show_me and marks the device visible only on True; otherwise it brings
    ''' the open window to the front. It then re-enables the indoor button for node 0 or the outdoor
    ''' button for a class "2" Itcs_OutdoorStation, and registers the device as
    ''' form_main.activeDialogDevice.
    ''' </summary>
    Public Overridable Sub display(ByVal l_myprojekt As obdavio_project)

        form_main.b_MonitorInnenstation.Enabled = False
        form_main.b_MonitorAussenstation.Enabled = False
        form_main.Cursor = Cursors.WaitCursor

        Me.myprojekt = l_myprojekt

        If Me.is_visible = False Then
            If Me.show_me = True Then Me.is_visible = True
        Else
            ' Requires myfenster to be the window that is open for this device.
            Me.myfenster.Activate()
        End If

        form_main.Cursor = Cursors.Default
        If i_treenode = 0 Then
            form_main.b_MonitorInnenstation.Enabled = True
        ElseIf treenumber() = 1 AndAlso TypeOf (Me) Is Itcs_OutdoorStation Then
            form_main.b_MonitorAussenstation.Enabled = True
        End If

        form_main.activeDialogDevice = Me
    End Sub

    ''' <summary>
    ''' Uses myprojekt for the title, so display must have set the project first; a project "P1" and
    ''' device "SN:1234" give "P1:SN:1234".
    ''' </summary>
    Public Overridable Sub set_mdi_client(ByVal mydialog As Form)
        mydialog.MdiParent = form_main
        ' Mono resizes a maximized MDI child that also sizes itself back and forth without end;
        ' .NET ignores AutoSize while the window is maximized.
        mydialog.AutoSize = Type.GetType("Mono.Runtime") Is Nothing
        mydialog.Text = Me.myprojekt.s_name & ":" & GetName()
        mydialog.MaximizeBox = True
        mydialog.WindowState = System.Windows.Forms.FormWindowState.Maximized
        mydialog.AutoScroll = True

        ' Only top-level controls are checked, and they are matched by ToString, which starts with
        ' the type's full name.
        For Each mycontrol As Control In mydialog.Controls
            If mycontrol.ToString().Contains("TabControl") Then
                Dim mytabcontrol As TabControl = DirectCast(mycontrol, TabControl)
                For Each mytabpage As TabPage In mytabcontrol.TabPages
                    mytabpage.AutoScroll = True
                    mytabpage.BackColor = SystemColors.Control
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Shows dialog_device_selection modally for this device and returns False, so with this
    ''' version display never marks the device visible; only an override returning True does.
    ''' </summary>
    Public Overridable Function show_me() As Boolean 'Greift auf dialog_device_selection zu
        Dim dia_wahl As New dialog_device_selection
        dia_wahl.geraet = Me
        dia_wahl.ShowDialog()

        show_me = False
    End Function

    ''' <summary>
    ''' Class "6" gives 0 whatever s_version is, "0" gives 2 and "2" gives 1. Any other class falls
    ''' through and returns the Short default 0. This mapping is separate from the one the
    ''' constructor uses for i_treenode.
    ''' </summary>
    Public Function treenumber() As Short
        Select Case Me.s_class
            Case "6"
                If Me.s_version = "0" Then
                    treenumber = 0
                Else
                    treenumber = 0
                End If
            Case "0"
                treenumber = 2
            Case "2"
                treenumber = 1
        End Select
    End Function

    Public Overridable Function GetName() As String
        Return Me.s_name & Me.serialnumber
    End Function
    'kopier routine, kann zur komfortablem Kopieren als Vorlage dienen
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim fm As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
        Dim ms As New System.IO.MemoryStream
        fm.Serialize(ms, Me)
        ms.Flush()
        ' Rewinds the stream so Deserialize reads from the first byte written.
        ms.Position = 0
        Clone = fm.Deserialize(ms)
        ms.Close()
    End Function

    ''' <summary>
    ''' Runs on every assignment to serialnumber and calls alles_geaendert(False) on the storage
    ''' only while its b_selected is True.
    ''' </summary>
    Protected Overridable Sub sn_aendern(ByVal sn_neu As String)

        If Me.o_stoarage.b_selected = True Then
            Me.o_stoarage.alles_geaendert(False)
        End If
    End Sub

    Public Overridable Sub standard()

    End Sub


    'um die basiseigenschaften bei Klassenwechsel zu übertragen
    Public Sub copyfields(ByVal thisdevice As obdavio_device)
        thisdevice.s_serialnumber = s_serialnumber
        thisdevice.s_version = s_version
        thisdevice.hw_version = hw_version
        thisdevice.sw_version = sw_version
        thisdevice.fw_version = fw_version
    End Sub

    'alle devices können Reset machen
    Public Overridable Function sendReset() As String
        Return " 5100"
    End Function

    ''' <summary>
    ''' Without a container, it prints a header and then walks myfenster; with a container, it
    ''' prints that container's heading and walks its children. It recurses into tab pages, group
    ''' boxes and panels. A container given but hidden yields Nothing, which &amp; treats as empty
    ''' text.
    ''' </summary>
    Public Overridable Function printMe(ByVal l_projekt As obdavio_project, Optional controlcontainer As Control = Nothing) As String
        Dim wasnull As Boolean = False
        Dim r As printstring = "" 'Result
        Dim c As Control 'Standardelement
        If Not controlcontainer Is Nothing AndAlso Not controlcontainer.Visible Then Return Nothing
        ' Opens the window if needed so its controls exist and report as visible; wasnull makes
        ' the end close it again.
        If Me.is_visible = False Then
            Me.display(l_projekt)
            wasnull = True ' um bei der Ausgabe wieder zu entsorgen und keine anderen
        End If


        ' Mono shows the print preview modal by disabling every other form, and with them all
        ' their controls; while the window is read, it and the main window are enabled, as on .NET.
        Dim gesperrt As Boolean = controlcontainer Is Nothing AndAlso Type.GetType("Mono.Runtime") IsNot Nothing AndAlso Not form_main.Enabled
        If gesperrt Then
            form_main.Enabled = True
            Me.myfenster.Enabled = True
        End If

        If controlcontainer Is Nothing Then
            ' Requires the main tree to hold project, device type and nodes down to index
            ' i_treenode, or the indexing throws.
            r &= form_main.TreeView1.Nodes(0).Text & ": "
            r.spalte2 = l_projekt.s_name & vbNewLine
            r &= form_main.TreeView1.Nodes(0).Nodes(0).Nodes(0).Nodes(Me.i_treenode).Text & ": "
            r.spalte2 = Me.s_name.Split(CChar(":"))(0) & vbNewLine
            r &= set_string(14, "Seriennummer:")   'serial number
            r.spalte2 = Me.serialnumber & vbNewLine
            r &= set_string(1519, "Druckdatum") & ":" 'printdate
            r.spalte2 = Date.Now.ToString("dd.MM.yyyy") & vbNewLine & vbNewLine
            r &= set_string(111, "Bezeichnung:") '"Bezeichnung"
            r.spalte2 = Me.bezeichung & vbNewLine
            r &= set_string(110, "Bemerkung:") & vbNewLine '"Bemerkung"
            ' The two trailing line breaks put the note through the line-splitting branch of
            ' mehrzeilig.
            r.mehrzeilig = Me.bemerkung & vbNewLine & vbNewLine
            ' The rest of the method now walks the device window; a Form matches none of the
            ' heading cases that follow.
            controlcontainer = Me.myfenster
        End If
        'hier kommt der Übertrag von allen standartelementen

        If Not controlcontainer Is Nothing Then
            ' Exact type checks, so subclasses of these containers get no heading, and a Panel
            ' gets one only when its Tag is set.
            If controlcontainer.GetType Is GetType(TabPage) Then
                r &= "Register: " & controlcontainer.Text & vbNewLine
            ElseIf controlcontainer.GetType Is GetType(GroupBox) Then
                r &= set_string(1561, "Gruppe") & ": " & controlcontainer.Text & vbNewLine
            ElseIf controlcontainer.GetType Is GetType(Panel) Then
                If Not controlcontainer.Tag Is Nothing Then
                    r &= "Panel: " & controlcontainer.Tag.ToString & vbNewLine
                End If
            End If
        End If

        For Each c In controlcontainer.Controls
            ' OrElse makes the "dontprint" comparison run only on string tags.
            If c.Tag Is Nothing OrElse Not TypeOf c.Tag Is String OrElse Not c.Tag = "dontprint" Then

                ' Control.Visible is False while any parent is hidden, so controls on hidden pages
                ' or windows are skipped here.
                If c.Visible And c.Enabled = True Then

                    If c.GetType Is GetType(TabControl) Then
                        Dim tab As TabControl = DirectCast(c, TabControl)
                        r &= vbNewLine
                        ' A TabControl's Controls are its pages. An unselected page reports
                        ' Visible False, so each page is selected before the recursive call, or
                        ' the call would return Nothing for it.
                        For Each p As TabPage In c.Controls
                            tab.SelectTab(p)
                            r &= vbNewLine & vbNewLine & Me.printMe(l_projekt, p)
                        Next
                    End If

                    If c.GetType Is GetType(GroupBox) Then
                        Dim g As GroupBox = DirectCast(c, GroupBox)
                        ' The version group must contain controls named l_software and l_hardware,
                        ' whose texts are printed instead of recursing.
                        If g.Name = "gb_version" Then
                            r &= vbNewLine & g.Text & vbNewLine
                            r &= g.Controls("l_software").Text & vbNewLine
                            r &= g.Controls("l_hardware").Text & vbNewLine
                        Else
                            r &= vbNewLine & vbNewLine
                            r &= Me.printMe(l_projekt, g)
                            r &= vbNewLine
                        End If
                    End If

                    If c.GetType Is GetType(CheckBox) Then
                        r &= vbNewLine
                        Dim k As CheckBox = DirectCast(c, CheckBox)
                        ' The label comes from the Text, else from the Tag text, else "Checkbox:
                        ' ". A Tag "x#Alarm" gives "Alarm ", the part between the first and second
                        ' #.
                        If k.Text.Length = 0 Then
                            If k.Tag IsNot Nothing Then
                                ' The Integer length converts to Boolean, so any non-empty tag
                                ' counts as True.
                                If k.Tag.ToString.Length Then
                                    If k.Tag.ToString.Contains("#") Then
                                        r &= k.Tag.ToString.Split(CChar("#"))(1) & " "
                                    Else
                                        r &= k.Tag.ToString & " "
                                    End If
                                Else
                                    r &= "Checkbox: "
                                End If
                            Else
                                r &= "Checkbox: "
                            End If
                        Else
                            r &= k.Text & ": "
                        End If
                        If k.Checked Then
                            r &= set_string(1517, "aktiviert")
                        Else
                            r &= set_string(1518, "nicht aktiviert")
                        End If
                    End If

                    ' Controls implementing Itcs_Control supply their own text, and an empty
                    ' result adds nothing.
                    If TypeOf (c) Is Itcs_Control Then
                        Dim ss As String = DirectCast(c, Itcs_Control).printMe()
                        If ss.Length > 0 Then
                            r &= vbNewLine
                            r &= ss
                        End If
                    End If

                    If c.GetType Is GetType(ListBox) Then
                        Dim l As ListBox = DirectCast(c, ListBox)
                        If Not l.Tag Is Nothing Then
                            r &= vbNewLine & vbNewLine
                            Dim tag_liste As String = l.Tag.ToString
                            If Not tag_liste.EndsWith(":") Then tag_liste &= ":"
                            r &= tag_liste & " "
                            r &= vbNewLine
                        Else
                            r &= vbNewLine
                            r &= "Listbox: "
                            r &= vbNewLine
                        End If
                        ' tkey_m and AccessKey items print themselves for this device's serial
                        ' number; other items use ToString.
                        For Each o In l.Items
                            If o.GetType Is GetType(tkey_m) Then
                                Dim tkeym As tkey_m = DirectCast(o, tkey_m)
                                r &= tkeym.printMe(Me.s_serialnumber) & vbNewLine
                            ElseIf o.GetType Is GetType(AccessKey) Then
                                Dim accessKeyItem As AccessKey = DirectCast(o, AccessKey)
                                r &= accessKeyItem.printMe(Me.s_serialnumber) & vbNewLine
                            Else
                                r &= o.ToString & vbNewLine
                            End If
                        Next
                    End If

                    If c.GetType Is GetType(DataGridView) Then
                        r &= vbNewLine
                        Dim dgv As DataGridView = DirectCast(c, DataGridView)
                        r &= vbNewLine
                        ' Each row prints its visible cells as "Header: value" lines followed by a
                        ' blank line; Convert.ToString turns a null cell value into "".
                        For Each grow As DataGridViewRow In dgv.Rows
                            For Each geintrag As DataGridViewCell In grow.Cells
                                If geintrag.Visible Then
                                    r &= dgv.Columns(geintrag.ColumnIndex).HeaderText & ": " & Convert.ToString(geintrag.Value) & vbNewLine
                                End If
                            Next
                            r &= vbNewLine
                        Next
                    End If

                    If c.GetType Is GetType(RadioButton) Then
                        r &= vbNewLine
                        Dim k As RadioButton = DirectCast(c, RadioButton)
                        r &= k.Text & ": "
                        If k.Checked Then
                            r &= set_string(1517, "aktiviert")
                        Else
                            r &= set_string(1518, "nicht aktiviert")
                        End If
                    End If

                    ' Matches ComboBox and its direct subclasses only. The label comes from a
                    ' Label in Tag or from the Tag text, and untagged combo boxes are not printed.
                    If c.GetType Is GetType(ComboBox) Or c.GetType.BaseType Is GetType(ComboBox) Then
                        Dim y As ComboBox = DirectCast(c, ComboBox)
                        If Not y.Tag Is Nothing Then
                            Dim s As String

                            If y.Tag.GetType() Is GetType(Label) Then
                                r &= vbNewLine
                                s = (DirectCast(y.Tag, Label)).Text
                            Else
                                r &= vbNewLine
                                s = y.Tag.ToString
                            End If
                            ' Keeps only the text between the first and second #, so "k#Modus"
                            ' prints as "Modus: " followed by the selection.
                            If s.Contains("#") Then s = s.Split(CChar("#"))(1)
                            If Not s.EndsWith(":") Then s &= ":"

                            r &= s & " " & y.Text
                        End If
                    End If
                    If c.GetType Is GetType(TextBox) Or c.GetType.BaseType Is GetType(TextBox) Then 'textboxen
                        Dim t As TextBox = DirectCast(c, TextBox)

                        ' Skipped by name in every container; the header already prints the
                        ' bezeichung and bemerkung fields.
                        If t.Name = "tb_bezeichnung" OrElse t.Name = "tb_bemerkung" Then
                            Continue For
                        End If
                        If Not t.Tag Is Nothing Then
                            r &= vbNewLine
                            Dim s As String = t.Tag.ToString
                            If s.Contains("#") Then s = s.Split(CChar("#"))(1)
                            If Not s.EndsWith(":") Then s &= ":"
                            r &= s & " "

                            r &= t.Text
                        Else
                            r &= vbNewLine
                            r &= "Textbox: "
                            r &= t.Text
                        End If
                    End If

                    If c.GetType Is GetType(MaskedTextBox) Or c.GetType.BaseType Is GetType(MaskedTextBox) Then 'gleiches wie oben nur für Maskttextbox
                        Dim t As MaskedTextBox = DirectCast(c, MaskedTextBox)

                        If Not t.Tag Is Nothing Then
                            r &= vbNewLine
                            Dim s As String = t.Tag.ToString
                            If s.Contains("#") Then s = s.Split(CChar("#"))(1)
                            If Not s.EndsWith(":") Then s &= ":"
                            r &= s & " "

                            r &= t.Text
                        Else
                            r &= vbNewLine
                            r &= "Textbox: "
                            r &= t.Text
                        End If
                    End If

                    If c.GetType Is GetType(TrackBar) Then
                        Dim tb As TrackBar = DirectCast(c, TrackBar)

                        If Not tb.Tag Is Nothing Then
                            r &= vbNewLine
                            Dim s As String = tb.Tag.ToString
                            If s.Contains("#") Then s = s.Split(CChar("#"))(1)
                            If Not s.EndsWith(":") Then s &= ":"
                            r &= s & " "

                            ' Prints the position as a share of the range: minimum 0, maximum 10
                            ' and value 3 give 0.3, formatted as a percentage. Untagged track bars
                            ' are not printed.
                            r &= FormatPercent((tb.Value - tb.Minimum) / (tb.Maximum - tb.Minimum))
                        End If
                    End If
                    If c.GetType Is GetType(Label) Then
                        Dim l As Label = DirectCast(c, Label)
                        ' Printed only when the Tag equals "print=true", compared
                        ' case-insensitively.
                        If l.Tag = "print=true" Then
                            r &= vbNewLine
                            r &= l.Text
                        End If
                    End If

                    ' A panel is printed only if at least one control directly inside it is a
                    ' visible, enabled input of the listed kinds. A panel holding only containers
                    ' is skipped with everything nested in it.
                    If c.GetType Is GetType(Panel) Or c.GetType.BaseType Is GetType(Panel) Then
                        If c.Controls.Count > 0 Then
                            Dim b As Boolean = False
                            For Each mycontrol As Control In c.Controls
                                If mycontrol.GetType Is GetType(TextBox) Then
                                    If mycontrol.Visible And mycontrol.Enabled = True Then
                                        b = True
                                        Exit For
                                    Else
                                        Continue For
                                    End If
                                ElseIf mycontrol.GetType Is GetType(RadioButton) Then
                                    If mycontrol.Visible And mycontrol.Enabled = True Then
                                        b = True
                                        Exit For
                                    Else
                                        Continue For
                                    End If
                                ElseIf mycontrol.GetType Is GetType(CheckBox) Then
                                    If mycontrol.Visible And mycontrol.Enabled = True Then
                                        b = True
                                        Exit For
                                    Else
                                        Continue For
                                    End If
                                ElseIf mycontrol.GetType Is GetType(ComboBox) Then
                                    If mycontrol.Visible And mycontrol.Enabled = True Then
                                        b = True
                                        Exit For
                                    Else
                                        Continue For
                                    End If

                                ElseIf TypeOf (mycontrol) Is Itcs_Control Then
                                    If mycontrol.Visible And mycontrol.Enabled = True Then
                                        b = True
                                        Exit For
                                    Else
                                        Continue For
                                    End If
                                ElseIf mycontrol.GetType Is GetType(MaskedTextBox) Or mycontrol.GetType Is GetType(TrackBar) Or mycontrol.GetType Is GetType(DataGridView) Then
                                    If mycontrol.Visible And mycontrol.Enabled = True Then
                                        b = True
                                        Exit For
                                    End If
                                ElseIf mycontrol.GetType Is GetType(ListBox) Then
                                    If mycontrol.Visible And mycontrol.Enabled = True Then
                                        b = True
                                        Exit For
                                    End If
                                End If
                            Next
                            If b = True Then

                                r &= vbNewLine & vbNewLine
                                r &= Me.printMe(l_projekt, c)
                                r &= vbNewLine
                            End If
                        End If
                    End If
                End If
            End If
        Next

        ' Closes only a window that this call opened.
        If wasnull Then
            Me.myfenster.Close()

        End If
        ' Restores the disabled main window that the Mono preview set up before this call.
        If gesperrt Then form_main.Enabled = False
        Return r
    End Function
End Class
