Partial Class frm_Hauptformular
    Inherits System.Windows.Forms.Form


    Friend WithEvents tb_Entfernung As System.Windows.Forms.TrackBar
    Friend WithEvents lbl_Programmierung As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ll_EMail_galterex As System.Windows.Forms.LinkLabel
    Friend WithEvents ll_Bedienungsanleitung_anzeigen As System.Windows.Forms.LinkLabel
    Friend WithEvents ch_Millisekunden As System.Windows.Forms.ColumnHeader
    Friend WithEvents lbl_Messwerte_Hinweis As System.Windows.Forms.Label
    Friend WithEvents lbl_Messwerte_Hinweis_Icon As System.Windows.Forms.Label
    Friend WithEvents tsb_Direktfenster_Versionsnummer As System.Windows.Forms.ToolStripButton
    Friend WithEvents lbl_SensoradresseBeschriftung As System.Windows.Forms.Label
    Friend WithEvents lbl_Sendezeit_auto As System.Windows.Forms.Label
    Friend WithEvents lbl_Maßeinheit_Hysterese As System.Windows.Forms.Label
    Friend WithEvents cb_Hysterese_Maßeinheit As System.Windows.Forms.ComboBox
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents lbl_Direktfenster_AdresseEinstellen As System.Windows.Forms.Label
    Friend WithEvents lbl_Direktfenster_AdresseEinstellen_Befehlssyntax As System.Windows.Forms.Label
    Friend WithEvents lbl_Direktfenster_AnalogausgangSpanne As System.Windows.Forms.Label
    Friend WithEvents lbl_Direktfenster_AnalogausgangOffset As System.Windows.Forms.Label
    Friend WithEvents lbl_Direktfenster_Underrangeeinstellung As System.Windows.Forms.Label
    Friend WithEvents lbl_Direktfenster_MessfrequenzEinstellen As System.Windows.Forms.Label
    Friend WithEvents ts_Hauptmenü As System.Windows.Forms.ToolStrip
    Friend WithEvents tsb_Sensorausgabe As UDSProg.mod_Haupt.VerbesserterTSB
    Friend WithEvents lbl_V_oder_mA_auf_Analogausgang As System.Windows.Forms.Label
    Friend WithEvents tim_EinmalVoltOdermALabelAusrichten As System.Windows.Forms.Timer
    Friend WithEvents gb_DirektfensterBefehleMitParameter As System.Windows.Forms.GroupBox
    Friend WithEvents gb_DirektfensterBefehleOhneParameter As System.Windows.Forms.GroupBox
    Friend WithEvents tsb_Direktfenster_SpeichernDerEinstellung As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsb_Direktfenster_Schrankenfunktion As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsb_Direktfenster_TemperaturregisterAusgeben As System.Windows.Forms.ToolStripButton
    Friend WithEvents lbl_Direktfenster_AnalogausgangSpanne_Befehlssyntax As System.Windows.Forms.Label
    Friend WithEvents lbl_Direktfenster_AnalogausgangOffset_Befehlssyntax As System.Windows.Forms.Label
    Friend WithEvents lbl_Direktfenster_Underrangeeinstellung_Befehlssyntax As System.Windows.Forms.Label
    Friend WithEvents lbl_Direktfenster_MessfrequenzEinstellen_Befehlssyntax As System.Windows.Forms.Label
End Class
