' Turns one raw bus message string into a timestamped log line whose explanation comes from rule
' nodes in an XML file. The constructor classifies the message by its first character, decodes its
' hex body into a zero-padded bit string, and walks the FILTER tree with getProtocolText. The
' matchers compare against those strings, and replaceInnerXml expands the matching leaf node.
' Shared fields carry the last A message, used as context for following Q messages, and the last
' message and its time, used to drop repeats; discription then formats the result.
Option Compare Text

Public Class busprotocol
    Private aprot As String
    Private qprot As String
    Private text As String
    Private aprot_bin As String
    Private qprot_bin As String
    Private isQProt As Boolean
    Private securityLevel As String
    ''' <summary>
    ''' Shared across instances: a Q message is matched together with the most recent A message.
    ''' While the value is still "0", its empty body fails Integer.Parse and the constructor's Catch
    ''' leaves text empty.
    ''' </summary>
    Private Shared old_aprot As String = "0"
    Private Shared lastProtocolTime As DateTime
    Private Shared lastProtocol As String
    Private thisProtocol As String
    Private noText As Boolean
    Private typ As String
    Private hideProtocol As Boolean
    Private language As String
    Private myTime As DateTime

    Public ReadOnly Property discription As String
        Get
            ' A suppressed repeat yields an empty string, so appending it adds nothing.
            If noText Then
                Return ""
            Else
                If hideProtocol Then
                    thisProtocol = ""
                Else
                    ' Pads with ten spaces and cuts to ten characters so the column lines up;
                    ' repeated reads give the same result.
                    thisProtocol &= "          "
                    thisProtocol = thisProtocol.Substring(0, 10)
                End If
                Return myTime.ToString("dd.MM.yy HH:mm:ss") & vbTab & typ & ": " & thisProtocol & " --> " & text & Environment.NewLine
            End If
        End Get
    End Property

    Public Sub New(ByVal protocol As String, ByVal theTime As DateTime)
        text = ""
        isQProt = False
        securityLevel = "100"
        noText = False
        typ = "A IN "
        hideProtocol = False
        language = "de"
        ' A "***" prefix marks a free-text line: the rest is shown as-is, with a blank type, no
        ' protocol column and no XML lookup.
        If protocol.StartsWith("***") Then
            'fahrtangabe
            text = protocol.Remove(0, 3)
            thisProtocol = ""
            myTime = theTime
            typ = "     "
        Else
            myTime = theTime
            If lastProtocol = protocol Then
                ' The same message within 500 ms is suppressed; because Exit Sub skips the update
                ' below, lastProtocolTime keeps the first occurrence, so repeats are dropped only
                ' for 500 ms after it.
                If CLng((DateTime.Now - lastProtocolTime).TotalMilliseconds) < 500 Then
                    noText = True
                    Exit Sub
                End If
            End If
            hideProtocol = True
            'read commandline for "sichtbarschalten"
            Dim myargs As String() = Environment.GetCommandLineArgs()
            For Each thisArg As String In myargs
                ' Under Option Compare Text the argument matches in any letter case; without it
                ' the protocol column is blanked.
                If thisArg = "iamanexpert" Then
                    hideProtocol = False
                    Exit For
                End If
            Next
            lastProtocol = protocol
            lastProtocolTime = DateTime.Now
            ' The first character is a marker: "%" for Q, a space for A OUT and anything else for
            ' A IN; only the rest is shown.
            thisProtocol = protocol.Substring(1)

            Try
                ' Any language setting other than "de" (in any letter case) selects the "en" text
                ' nodes.
                If My.Settings.lang <> "de" Then
                    language = "en"
                End If
                Dim myXMLDocument As New Xml.XmlDocument
                myXMLDocument.XmlResolver = Nothing
                myXMLDocument.Load(Application.StartupPath & "\Busmonitor\OBDAVIOBusProt.xml")
                Dim myXMLFilters As Xml.XmlNodeList = myXMLDocument.SelectNodes("/INTERPR/FILTER")
                If Not protocol.StartsWith("%") Then
                    'aprot
                    aprot = protocol
                    old_aprot = aprot
                Else
                    'qprot
                    qprot = protocol
                    aprot = old_aprot
                    ' Each hex digit becomes four bits, e.g. "%1A" parses to 26, which is "11010",
                    ' padded to "00011010"; more than eight hex digits overflow Integer and end in
                    ' the Catch.
                    Dim q_size As Integer = Integer.Parse(qprot.Substring(1), Globalization.NumberStyles.HexNumber)
                    qprot_bin = Convert.ToString(q_size, 2)
                    While qprot_bin.Length < (qprot.Length - 1) * 4
                        qprot_bin = "0" & qprot_bin
                    End While
                    isQProt = True
                    typ = "Q IN "
                End If
                If protocol.StartsWith(" ") Then
                    typ = "A OUT"
                End If
                Dim a_size As Integer = Integer.Parse(aprot.Substring(1), Globalization.NumberStyles.HexNumber)
                aprot_bin = Convert.ToString(a_size, 2)
                While aprot_bin.Length < (aprot.Length - 1) * 4
                    aprot_bin = "0" & aprot_bin
                End While
                ' Any exception while loading the file, parsing or expanding a rule lands in the
                ' Catch, which leaves text empty while the line itself is still produced.
                text = getProtocolText(myXMLFilters)
            Catch ex As Exception
                Exit Sub
            End Try
        End If
    End Sub

    Private Function getProtocolText(ByVal myNodeList As Xml.XmlNodeList) As String
        Dim newProtocol As String = ""
        ' Nodes are tried in document order, and the first FILTER whose attribute matches is
        ' final: its children's result is returned even if empty, so later siblings are skipped.
        ' Per FILTER, only the first attribute present in the ElseIf chain is tested.
        For Each myNode As Xml.XmlNode In myNodeList
            If myNode.Name = "FILTER" Then
                If Not myNode.Attributes.GetNamedItem("aprot") Is Nothing Then
                    'aprot hex
                    If equalsFilterHex(myNode.Attributes("aprot").Value) Then
                        'filter passt --> innnerxlm
                        Return getProtocolText(myNode.ChildNodes)
                    End If
                ElseIf Not myNode.Attributes.GetNamedItem("aprot_bin") Is Nothing Then
                    'aprot binary
                    If equalsFilterBin(myNode.Attributes("aprot_bin").Value) Then
                        'filter passt --> innnerxlm
                        Return getProtocolText(myNode.ChildNodes)
                    End If
                ElseIf Not myNode.Attributes.GetNamedItem("qprot") Is Nothing Then
                    'qprot hex
                    If isQProt Then
                        If equalsFilterHex(myNode.Attributes("qprot").Value, True) Then
                            'filter passt --> innnerxlm
                            Return getProtocolText(myNode.ChildNodes)
                        End If
                    End If
                ElseIf Not myNode.Attributes.GetNamedItem("qprot_bin") Is Nothing Then
                    'qprot binary
                    If isQProt Then
                        If equalsFilterBin(myNode.Attributes("qprot_bin").Value, True) Then
                            'filter passt --> innnerxlm
                            Return getProtocolText(myNode.ChildNodes)
                        End If
                    End If
                ElseIf Not myNode.Attributes.GetNamedItem("securitylevel") Is Nothing Then
                    ' securityLevel is always "100" here, so e.g. "1xx" or "100" match.
                    If equalsFilterSec(myNode.Attributes("securitylevel").Value) Then
                        'filter passt --> innnerxlm
                        Return getProtocolText(myNode.ChildNodes)
                    End If

                ElseIf Not myNode.Attributes.GetNamedItem("complexity") Is Nothing Then
                    'complexity
                    If myNode.Attributes("complexity").Value = "easy" Then
                        ' Only "easy" enters; other values fall through to the next sibling.
                        Return getProtocolText(myNode.ChildNodes)
                    End If
                End If
            ElseIf myNode.Name = "ELSEFILTER" Then
                'elsefilter
                If myNode.HasChildNodes Then
                    ' An ELSEFILTER returns only a non-empty result; otherwise the search moves on
                    ' to the next sibling.
                    Dim found As String = getProtocolText(myNode.ChildNodes)
                    If Not found = "" Then
                        Return found
                    End If
                End If
            ElseIf myNode.Name = "qinterpr" Then
                ' Leaf nodes: qinterpr serves Q messages and ainterpr serves A messages, each only
                ' for the selected language.
                If isQProt AndAlso Not myNode.Attributes.GetNamedItem("language") Is Nothing Then
                    If myNode.Attributes("language").Value = language Then
                        Dim replaceString As String = replaceInnerXml(myNode.OuterXml)
                        Return replaceString
                    End If
                End If
            ElseIf myNode.Name = "ainterpr" Then
                If Not isQProt Then
                    If Not myNode.Attributes.GetNamedItem("language") Is Nothing Then
                        If myNode.Attributes("language").Value = language Then
                            Dim replaceString As String = replaceInnerXml(myNode.OuterXml)
                            Return replaceString
                        End If
                    End If
                End If
            End If
        Next
        ' Empty when nothing matched, which shows as an empty explanation.
        Return newProtocol
    End Function

    Private Function equalsFilterHex(ByVal p1 As String, Optional ByVal compareQ As Boolean = False) As Boolean
        Dim myProt As String
        If compareQ Then
            myProt = qprot
        Else
            myProt = aprot
        End If
        ' The pattern skips the marker character, so it must be one shorter than the raw string,
        ' e.g. " 1A2" matches "1x2" but not "1x"; "x" is a wildcard for one digit.
        If myProt.Length - 1 <> p1.Length Then
            Return False
        Else
            For i As Integer = 0 To p1.Length - 1
                If p1(i) <> "x" Then
                    If p1(i) <> myProt(i + 1) Then
                        Return False
                    End If
                End If
            Next
            Return True
        End If
    End Function
    Private Function equalsFilterBin(ByVal p2 As String, Optional ByVal compareQ As Boolean = False) As Boolean
        Dim myProt_bin As String
        If compareQ Then
            myProt_bin = qprot_bin
        Else
            myProt_bin = aprot_bin
        End If
        ' Bit patterns align with the padded bit string from position 0, e.g. "000xx0x0" matches
        ' "00011010".
        If myProt_bin.Length <> p2.Length Then
            Return False
        Else
            For i As Integer = 0 To p2.Length - 1
                If p2(i) <> "x" Then
                    If p2(i) <> myProt_bin(i) Then
                        Return False
                    End If
                End If
            Next
            Return True
        End If
    End Function
    Private Function equalsFilterSec(ByVal s1 As String)
        If securityLevel.Length <> s1.Length Then
            Return False
        Else
            For i As Integer = 0 To s1.Length - 1
                If s1(i) <> "x" Then
                    If s1(i) <> securityLevel(i) Then
                        Return False
                    End If
                End If
            Next
            Return True
        End If
    End Function
    Private Function replaceInnerXml(ByVal oldString As String) As String
        Dim myXMLDoc As New Xml.XmlDocument
        myXMLDoc.LoadXml(oldString)
        ' Works on the node's inner XML text and replaces each SPC or VALUE child by matching its
        ' full markup; identical children are all replaced on their first visit.
        oldString = myXMLDoc.FirstChild.InnerXml
        Dim replaceString As String = ""
        For Each thisXml As Xml.XmlNode In myXMLDoc.FirstChild.ChildNodes
            If thisXml.Name = "SPC" Then
                'Space
                replaceString = " "
                oldString = oldString.Replace(thisXml.OuterXml, replaceString)
            ElseIf thisXml.Name = "VALUE" Then
                'Value
                Dim myValue As String = ""
                Dim myStart As Integer = 0
                Dim myLength As Integer = 0
                If Not thisXml.Attributes.GetNamedItem("src") Is Nothing Then
                    'src is given
                    Select Case thisXml.Attributes("src").Value
                        Case "aprot"
                            ' Hex sources drop the marker character; bit sources are used whole.
                            myValue = aprot.Substring(1)
                        Case "aprot_bin"
                            myValue = aprot_bin
                        Case "qprot"
                            myValue = qprot.Substring(1)
                        Case "qprot_bin"
                            myValue = qprot_bin
                    End Select
                End If
                ' range "a,b" is 1-based and inclusive: "2,4" gives start 1 and length 3, so
                ' "00011010" yields "001".
                If Not thisXml.Attributes.GetNamedItem("range") Is Nothing Then
                    'range ist given
                    myStart = CType(thisXml.Attributes("range").Value.Split(","c)(0), Integer) - 1
                    myLength = CType(thisXml.Attributes("range").Value.Split(","c)(1), Integer) - myStart
                    myValue = myValue.Substring(myStart, myLength)
                End If
                If Not thisXml.Attributes.GetNamedItem("op") Is Nothing Then
                    'operation
                    Select Case thisXml.Attributes("op").Value
                        Case "hex2dec"
                            myValue = Convert.ToInt64(myValue, 16).ToString
                        Case "bin2dec"
                            myValue = Convert.ToInt64(myValue, 2).ToString
                    End Select
                End If
                ' The value is wrapped in spaces, e.g. bin2dec turns "001" into " 1 ".
                replaceString = " " & myValue & " "
                oldString = oldString.Replace(thisXml.OuterXml, replaceString)
            End If
        Next
        Return oldString
    End Function
End Class
