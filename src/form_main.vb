Imports Microsoft.Win32
Imports System.Management
Imports System.IO.Ports
Imports System.Threading
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class form_main
    Inherits System.Windows.Forms.Form

#Region "Declarations"

    ''' <summary>
    ''' Code running on this thread follows the same rule as the serial port events: controls may
    ''' only be changed through Invoke or BeginInvoke.
    ''' </summary>
    Dim monitorThread As System.Threading.Thread            ' Thread for the short time incoming call monitoring
    ''' <summary>
    ''' This also holds Date.MinValue until it is first assigned.
    ''' </summary>
    Dim startMonitordate As DateTime                        ' datetime for the start of the short time incoming call monitoring (max. 1 min)

    ''' <summary>
    ''' Public Const values are copied into the code that uses them when that code is compiled, so a
    ''' change only takes effect after every user is rebuilt. Branches on a Const that is False are
    ''' still compiled and type-checked.
    ''' </summary>
    Public Const configobeta As Boolean = False             ' beta version for config software
    Public Const tkmibsbeta As Boolean = True              ' set tkmibs beta version here

    Private i_tree_nummer As Short          'enthält letzte gesuchte projekt nummer -> beschleuniungg
    Public s_geraeteart As String          'Geräteart ID-Nummer als HEX String
    Private s_RecDmy As String
    Private b_TraceOk As Boolean
    Public s_QBuf As String
    Public akt_device As obdavio_device        'obdavio_device of last clicked TreeNote
    Public b_QOk As Boolean
    Private s_RecBuf As String
    Private b_RecOk As Boolean
    Public aktNode As TreeNode

    Public akt_project As obdavio_project

    Public s_psisw As String
    Private lastselectednode As TreeNode    'node that is clicked bevor last node (last actual node)

    'Neue Variablen:

    ''' <summary>
    ''' A Short holds at most 32767. With VB's default overflow checking, counting past that throws
    ''' OverflowException. deviceNumber and deviceChildNumber have the same limit.
    ''' </summary>
    Private printRow As Short                       'zählt die rows die gedruckt werden sollen
    Private printAll As Boolean                     'Flag ob Project oder Device gedruckt werden (True=alle Devices im Project)
    Private list2Print As Collection                'enthält die zu druckenden Zeilen (rows)
    Private deviceNumber As Short                   'zählt die Devices die gedruckt werden sollen
    Private printProject As obdavio_project             'Projekt aus dem gedruckt werden soll (Übergabe an PrintProjectHeader)
    ''' <summary>
    ''' This array is declared without bounds, so it is Nothing until ReDim or an assignment gives
    ''' it elements. UBound on it before then throws.
    ''' </summary>
    Private printArray() As String
    Private printChilds As Boolean
    Private parantdevice As obdavio_device              ' parent device of child device to print (like goniometer in shutter contact)
    Private deviceChildNumber As Short              'Zählt Childdevice Nummer

    ''' <summary>
    ''' This field is declared without WithEvents, so no Handles clause can bind to this list box.
    ''' Event handlers must be attached with AddHandler and detached with RemoveHandler.
    ''' </summary>
    Public keylistbox As ListBox    'an Monitorbox "links" andocken, wenn Keyin aktiv (tastendialog=True)

    'dialog search_device
    Public Shared searchForm As dialog_search_device

    Public activeDialogDevice As obdavio_device 'form_reverbation_test

    ''' <summary>
    ''' Dim at class level makes this field Private. With default overflow checking, counting past
    ''' 2147483647 throws OverflowException.
    ''' </summary>
    Dim mysmsid As Integer                  'SMS Id counter

#End Region

    'Komponente für Windows Form-Designer erforderlich.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents DruckenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProjektDruckenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DruckenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip6 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DruckenToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents l_Error As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ScopeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FranzoesischToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NiederländischToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SlowakischToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuIPProjekt As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents GeräteSuchenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuIpDevice As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DaenischToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SchwedischToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tb_Monitor As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents b_MonitorInhaltSpeichern As System.Windows.Forms.Button
    Friend WithEvents b_MonitorInhaltLoeschen As System.Windows.Forms.Button
    Friend WithEvents MonitorPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Splitter5 As System.Windows.Forms.Splitter
    Friend WithEvents b_MonitorLicht As System.Windows.Forms.Button
    Friend WithEvents b_MonitorAussenstation As System.Windows.Forms.Button
    Friend WithEvents b_MonitorInnenstation As System.Windows.Forms.Button
    Friend WithEvents b_MonitorSprechenEnde As System.Windows.Forms.Button
    Friend WithEvents MonitorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlleRuftöneDeaktivierenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' This timer also ticks on the UI thread, like TimerSearch. It never runs at the same time as
    ''' another UI handler unless one of them calls DoEvents.
    ''' </summary>
    Friend WithEvents TimerRuftonDeaktivieren As System.Windows.Forms.Timer
    Friend WithEvents DatenschutzToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
