Partial Class frm_Hauptformular
    Inherits System.Windows.Forms.Form

    Friend WithEvents lbl_Direktfenster_Mode1register As System.Windows.Forms.Label
    Friend WithEvents lbl_Direktfenster_Mode1register_Befehlssyntax As System.Windows.Forms.Label
    Friend WithEvents lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt1Position As System.Windows.Forms.Label
    Friend WithEvents lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt1Position_Befehlssyntax As System.Windows.Forms.Label
    Friend WithEvents lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt2Position As System.Windows.Forms.Label
    Friend WithEvents lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt2Position_Befehlssyntax As System.Windows.Forms.Label
    Friend WithEvents lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt1Hysterese As System.Windows.Forms.Label
    Friend WithEvents lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt1Hysterese_Befehlssyntax As System.Windows.Forms.Label
    Friend WithEvents lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt2Hysterese As System.Windows.Forms.Label
    Friend WithEvents lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt2Hysterese_Befehlssyntax As System.Windows.Forms.Label
    Friend WithEvents tsb_SensorkonfigurationProgrammieren As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsddb_UDSProg As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsb_SensorSuchen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsb_SensorInitialisieren As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsb_Offlinebetrieb As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsb_OfflinebetriebEinschalten As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsb_Offlinebetrieb_SensorWählen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsb_Sprache As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsb_Sprache_Deutsch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsb_Sprache_English As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsb_Sprache_Francais As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tim_COMPortSchließenBeimProgrammBeenden As System.Windows.Forms.Timer
    Friend WithEvents tsb_SensorkonfigurationInDateiSpeichern As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsb_SensorkonfigurationAusDateiLaden As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmi_Beenden As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ch_Zahlensystem As System.Windows.Forms.ColumnHeader
    Friend WithEvents lbl_Direktfenster_Schrankenfunktion_Befehlssyntax As System.Windows.Forms.Label
    Friend WithEvents FlowLayoutPanel3 As System.Windows.Forms.FlowLayoutPanel
End Class
