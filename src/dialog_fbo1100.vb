Imports System.ComponentModel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class dialog_fbo1100
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents l_tueroeffnenMit As System.Windows.Forms.Label
    Friend WithEvents gb_tastenfunktionenAnruf As System.Windows.Forms.GroupBox
    Friend WithEvents l_anrufAnnehmenMit As System.Windows.Forms.Label
    Friend WithEvents rb_ModeCTRL1b As System.Windows.Forms.RadioButton
    Friend WithEvents rb_ATIn_RuftonTOut3 As System.Windows.Forms.RadioButton
    Friend WithEvents gb_BesetzttonErkennung As System.Windows.Forms.GroupBox
    Friend WithEvents l_Bewertung As System.Windows.Forms.Label
    Friend WithEvents l_AnzElemente As System.Windows.Forms.Label
    ''' <summary>
    ''' Collection here is the Visual Basic Collection. Its items are Object, so each read needs a
    ''' cast, and positional indexes start at 1, not 0. Load fills it with the dial memories.
    ''' </summary>
    Private mywahlspeicher As New Collection
    ''' <summary>
    ''' This starts as Nothing. Being Private, it can only be set from within this class,
    ''' including its other partial parts.
    ''' </summary>
    Private myasi As TcuDevice
End Class
