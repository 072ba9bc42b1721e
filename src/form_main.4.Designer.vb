Partial Class form_main
    Inherits System.Windows.Forms.Form

    Friend WithEvents DeutschToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnglischToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HilfelinkToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents AuslesenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GeräteSuchenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlleGeräteEEPROMsAktualisierenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TimerSearch As System.Windows.Forms.Timer
    Friend WithEvents ErweiterungHinzufügenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PETToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip5 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents LöschenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuManProg As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents s1prog As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s2prog As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PDTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PUKToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TCKEToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExtrasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlarmierungMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Fenster1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents l_com As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents Ampel_image As System.Windows.Forms.ImageList
    Friend WithEvents OptionenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SpeichernUnterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AktualisierenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlleGeräteEEPROMsVollständigÜbertragenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VollständigÜbertragenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Splitter2 As System.Windows.Forms.Splitter
    Friend WithEvents Splitter3 As System.Windows.Forms.Splitter
    Friend WithEvents GrundzustandLadenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlleGeräteEEPROMsAuslesenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BenutzerspezifischeSpracheToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KurzmitteilungenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VoltmeterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItalienischToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog

End Class
