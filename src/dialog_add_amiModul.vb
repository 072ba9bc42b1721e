' A dialog for adding a device module: the user picks a type from a fixed list and types a serial
' number, and the Add button then creates or reuses a device in the owner window's project. The
' Add button is enabled only while the serial text is non-empty and exactly one type is selected.
' On Add, a serial already in geraeteliste is accepted only when its stored name matches the
' chosen type; otherwise a typed module object is built around a fresh obdavio_device, stored
' under the serial as key, given its defaults with standard() and flagged erkannt. ASI31000
' instead becomes a child of the owner window and returns early. Accepted devices are then
' registered with the owner and shown as a marked item in the parent's ListBox1. Option Compare
' Text makes every string comparison here case-insensitive.
Option Compare Text
Imports System.Windows.Forms
Public Class dialog_add_amiModul
    ''' <summary>
    ''' Reassigned from mywindow.myowner.myprojekt on every Add click, so any earlier value is
    ''' replaced.
    ''' </summary>
    Public projekt As obdavio_project
    ''' <summary>
    ''' Must be set by the caller before Add is clicked, because every Add path goes through it.
    ''' </summary>
    Public mywindow As dialog_ami11110

    ' # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # #
    Private Sub Add_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Add_Button.Click
        ' In the new-device path this empty device is handed to the typed module constructors; in
        ' the existing-serial path it is replaced by the stored one.
        Dim mydevice As New obdavio_device
        ' Gates the registration and display step after the branch; set False when a duplicate is
        ' refused.
        Dim letWork As Boolean = True
        projekt = mywindow.myowner.myprojekt
        'gibt es die Seriennummer bereits in projekt.geraeteliste ?
        '   dann gibt es zwei Alternativen 
        '       1. Die Seriennummer ist für ein Gerät des Typs, den auch der Anwender gewählt hat
        '           --> alles gut, controler_ami11110 kümmert sich um den Rest
        '       2. Die Seriennummer ist für ein Gerät, eines anderten Typs
        '           --> Fehlermeldung ausgeben
        '   dann müssen wir ein neues Geräte-Objekt anlegen und anhängen, dabei dann selbstverständlich 
        '   berücksichtigen, dass der Anwender einen ASI11x00-Typ gewählt hat, d.h. dachten wir anlegen ist erst mal nicht

        If projekt.geraeteliste.Contains(Seriennummer1.Text) Then
            mydevice = DirectCast(projekt.geraeteliste.Item(Seriennummer1.Text), obdavio_device)
            ' The stored name carries a trailing colon, so choosing AMI11400 accepts only an
            ' existing device named "AMI11400:".
            If mydevice.s_name <> Me.ListBox2.SelectedItem.ToString & ":" Then
                MessageBox.Show(set_string(282, "Seriennummer bereits vorhanden"))
                letWork = False
            End If

        Else
            'Seriennummer nicht in projekt.geraetliste -->  neues Geräte-Objekt anlegen
            mydevice.serialnumber = Seriennummer1.Text
            Dim auswahl As String = CStr(Me.ListBox2.SelectedItem)
            ' These labels must match the texts loaded into ListBox2 by the Load handler.
            Select Case auswahl
                Case Is = "ASI31000"
                    'muss wissen, dass dsr Objekttyp ASI11x00 ist --> an anderer Taktfrequenz arbeiten
                    If Not mywindow.myowner.childs.Contains(Seriennummer1.Text) Then
                        ' ASI31000 goes into the owner's childs, keyed by its serial, and never
                        ' into geraeteliste.
                        Dim asi As New asi31000(mywindow.myowner, Seriennummer1.Text)
                        mywindow.myowner.childs.Add(asi, asi.serialnumber)
                        ' The serial is converted with CInt here and in later steps, so it has to
                        ' be numeric text.
                        mywindow.findPlaceInDB(0, 32, CInt(Seriennummer1.Text))
                        ' This item carries the asi object and False, while the general item below
                        ' passes True and Nothing.
                        Dim modulitem As New dialog_ami11110.modulitem(Seriennummer1.Text, CStr(1), mywindow, False, asi)
                        Dim itemAlreadyPresent As Boolean = False
                        ' Duplicates are detected by display text rather than by reference.
                        For Each item As dialog_ami11110.modulitem In mywindow.ListBox1.Items
                            If item.ToString = modulitem.ToString Then itemAlreadyPresent = True
                        Next
                        If Not itemAlreadyPresent Then
                            mywindow.ListBox1.Items.Add(modulitem)
                        End If
                    Else
                        MessageBox.Show(set_string(282, "Seriennummer bereits vorhanden"))
                    End If
                    ' Leaving here skips registerModul and the shared list update, because this
                    ' path has already added its own item.
                    Exit Sub
                Case Is = "AMI11100"
                    'TCU3
                    Dim mytcu As New TcuDevice(mydevice, False, True)
                    projekt.geraeteliste.Add(mytcu, Seriennummer1.Text)
                    mytcu.standard()
                    mytcu.erkannt = True
                ' The subtype follows the last digit: AMI10911 gives 1 through AMI10914 gives 4.
                ' The Case Else can only see AMI10914, because the outer Case admits nothing else.
                Case Is = "AMI10911", "AMI10912", "AMI10913", "AMI10914"
                    'Vioksys
                    Dim subtyp As Byte
                    Select Case auswahl
                        Case Is = "AMI10911"
                            subtyp = 1
                        Case Is = "AMI10912"
                            subtyp = 2
                        Case Is = "AMI10913"
                            subtyp = 3
                        Case Else
                            subtyp = 4
                    End Select
                    Dim myVioksys As New BellKeyModule(mydevice, subtyp, 1)
                    projekt.geraeteliste.Add(myVioksys, Seriennummer1.Text)
                    myVioksys.standard()
                    myVioksys.erkannt = True

                    ' The configuration step below makes the same findPlaceInDB call again with
                    ' the same subtype.
                    mywindow.findPlaceInDB(0, subtyp, CInt(Seriennummer1.Text))
                Case Is = "AMI11400"
                    'IBIS_2
                    Dim myIbis_2 As New ami11400(mydevice)
                    projekt.geraeteliste.Add(myIbis_2, Seriennummer1.Text)
                    myIbis_2.standard()
                    myIbis_2.erkannt = True
                Case Is = "AMI11200"
                    'GPS
                    Dim myGPS As New Ami11200Module(mydevice)
                    projekt.geraeteliste.Add(myGPS, Seriennummer1.Text)
                    myGPS.standard()
                    myGPS.erkannt = True
                Case Is = "AMI10100", "AMI10102", "AMI10105"
                    'Heizung
                    Dim subtyp As Byte
                    ' AMI10100, AMI10102 and AMI10105 map to subtypes 1, 2 and 3 in list order,
                    ' not by their last digit.
                    Select Case auswahl
                        Case Is = "AMI10100"
                            subtyp = 1
                        Case Is = "AMI10102"
                            subtyp = 2
                        Case Is = "AMI10105"
                            subtyp = 3
                    End Select
                    Dim heizung As New ami1010x(mydevice, subtyp)
                    projekt.geraeteliste.Add(heizung, Seriennummer1.Text)
                    heizung.standard()
                    heizung.erkannt = True
                Case Is = "AMI10410"
                    'opt->stoarage
                    Dim mystorage As New ami10410(mydevice)
                    projekt.geraeteliste.Add(mystorage, Seriennummer1.Text)
                    mystorage.standard()
                    mystorage.serialnumber = Seriennummer1.Text
                    ' Both storage-type modules get status 'a' after standard(), so their defaults
                    ' are applied first.
                    mystorage.o_stoarage.Status = "a"c
                    mystorage.erkannt = True
                Case Is = "AMI11603"
                    'ami11603
                    If mywindow.myowner.mydisplaymodul Is Nothing Then
                        Dim mydisplay As New Ami11603Module(mydevice)
                        projekt.geraeteliste.Add(mydisplay, Seriennummer1.Text)
                        mydisplay.standard()
                        mydisplay.serialnumber = Seriennummer1.Text
                        mydisplay.o_stoarage.Status = "a"c
                        mydisplay.erkannt = True
                    Else
                        MessageBox.Show("AMI11603 " + set_string(1464, "bereits vorhanden"))
                        letWork = False
                    End If
                Case Else
                    ' A selection not covered above closes the dialog.
                    Me.Close()
            End Select
        End If

        'jetzt das angelegte Geräteobjekt konfigurieren
        If letWork Then
            Dim auswahl As String = CStr(Me.ListBox2.SelectedItem)
            Select Case auswahl
                Case Is = "AMI10911", "AMI10912", "AMI10913", "AMI10914"
                    Dim subtyp As Byte
                    Select Case auswahl
                        Case Is = "AMI10911"
                            subtyp = 1
                        Case Is = "AMI10912"
                            subtyp = 2
                        Case Is = "AMI10913"
                            subtyp = 3
                        Case Else
                            subtyp = 4
                    End Select

                    ' For example, AMI10913 with serial 42 calls findPlaceInDB(0, 3, 42).
                    mywindow.findPlaceInDB(0, subtyp, CInt(Seriennummer1.Text))
            End Select
            mywindow.myowner.registerModul(CInt(Seriennummer1.Text))

            'Modul zum display hinzufügen und markieren, koordinaten-x = 1
            'notwendig, um cursorthrough zu vermeiden
            Dim seinItem As New dialog_ami11110.modulitem(Seriennummer1.Text, CStr(1), mywindow, True, Nothing)
            Dim itemAlreadyPresent As Boolean = False
            For Each item As dialog_ami11110.modulitem In mywindow.ListBox1.Items
                If item.ToString = seinItem.ToString Then itemAlreadyPresent = True
            Next
            If Not itemAlreadyPresent Then
                mywindow.ListBox1.Items.Add(seinItem)
            End If
        End If
    End Sub

    ' # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # #
    Private Sub Close_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Close_Button.Click
        ' Both buttons share one dialog result, so the caller sees OK even when the dialog is
        ' dismissed without adding anything.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ' # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # #
    Private Sub dialog_add_amiModul_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The later assignment to Close_Button.Text overrides this one, so the user sees the
        ' "Schließen" text.
        Close_Button.Text = set_string(8, "Abbrechen")
        Me.Text = set_string(6, "Gerät hinzufügen")
        Label2.Text = set_string(13, "Gerät wählen:")
        Label3.Text = set_string(14, "Seriennummer:")
        Add_Button.Text = set_string(7, "OK")
        Close_Button.Text = set_string(2, "Schließen")
        ' Stays disabled until OK_aktivieren sees a serial and a selection.
        Add_Button.Enabled = False
        ' Cleared before filling so that reloading the form does not duplicate entries.
        Me.ListBox2.Items.Clear()
        Me.ListBox2.Items.Add("AMI10911")
        Me.ListBox2.Items.Add("AMI10912")
        Me.ListBox2.Items.Add("AMI10913")
        Me.ListBox2.Items.Add("AMI10914")
        Me.ListBox2.Items.Add("AMI10410")
        Me.ListBox2.Items.Add("AMI10100")
        Me.ListBox2.Items.Add("AMI10102")
        Me.ListBox2.Items.Add("AMI10105")
        Me.ListBox2.Items.Add("ASI31000")
        Me.ListBox2.Items.Add("AMI11603")
        Me.ListBox2.Items.Add("AMI11400")
        Me.ListBox2.Items.Add("AMI11200")
        Me.ListBox2.Items.Add("AMI11100")
    End Sub

    ' # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # #
    Private Sub OK_aktivieren()
        ' Requires both a non-empty serial and exactly one selected type, for example a type
        ' chosen but no serial leaves Add disabled.
        If Seriennummer1.Text <> "" And Me.ListBox2.SelectedItems.Count = 1 Then
            Add_Button.Enabled = True
        Else
            Add_Button.Enabled = False
        End If
    End Sub

    Private Sub ListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.SelectedIndexChanged
        ' Clearing the serial raises TextChanged, which runs OK_aktivieren as well, so Add is
        ' always disabled right after the type changes.
        Seriennummer1.Text = ""
        Seriennummer1.Visible = True
        OK_aktivieren()
    End Sub

    Private Sub Seriennummer1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Seriennummer1.TextChanged
        OK_aktivieren()
    End Sub

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

End Class
