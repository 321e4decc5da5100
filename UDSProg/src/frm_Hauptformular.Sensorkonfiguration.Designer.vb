Partial Class frm_Hauptformular
    Inherits System.Windows.Forms.Form

    Friend WithEvents gb_Schaltpunkte_Art As System.Windows.Forms.GroupBox
    Friend WithEvents rb_Schaltpunkte_Art_Bereichsüberwachung As System.Windows.Forms.RadioButton
    Friend WithEvents rb_Schaltpunkte_Art_Grenzschalter As System.Windows.Forms.RadioButton
    Friend WithEvents gb_Logo As System.Windows.Forms.GroupBox
    Friend WithEvents pb_Logo As System.Windows.Forms.PictureBox
    Friend WithEvents gp_Hauptformluar_Sensordaten As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_Sensordatenbeschriftungen As System.Windows.Forms.Label
    Friend WithEvents lbl_Sensordaten As System.Windows.Forms.Label
    Friend WithEvents gb_aktuelle_Werte As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_Ausgabe_SP2 As System.Windows.Forms.Label
    Friend WithEvents lbl_Ausgabe_Analog As System.Windows.Forms.Label
    Friend WithEvents lbl_Ausgabe_Entfernung As System.Windows.Forms.Label
    Friend WithEvents lbl_Ausgabe_SP1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Ausgabe_Analog_Beschriftung As System.Windows.Forms.Label
    Friend WithEvents lbl_Ausgabe_Entfernung_Beschriftung As System.Windows.Forms.Label
    Friend WithEvents Schaltpunkt1 As UDSProg.uc_Schaltpunkt
    Friend WithEvents Schaltpunkt2 As UDSProg.uc_Schaltpunkt
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tp_EinstellungDerAusgänge As System.Windows.Forms.TabPage
    Friend WithEvents tp_erweiterte_Sensorkonfiguration As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_Hinweis As System.Windows.Forms.Label

    Friend WithEvents cb_serielle_Ausgabe_aus As System.Windows.Forms.CheckBox

    Friend WithEvents cb_Mode2Bit1 As System.Windows.Forms.CheckBox
    Friend WithEvents cb_Mode2Bit7 As System.Windows.Forms.CheckBox
    Friend WithEvents cb_Mode2Bit6 As System.Windows.Forms.CheckBox
    Friend WithEvents cb_Mode2Bit5 As System.Windows.Forms.CheckBox
    Friend WithEvents cb_Mode2Bit4 As System.Windows.Forms.CheckBox
    Friend WithEvents cb_Mode2Bit3 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_Anzahl3 As System.Windows.Forms.Label
    Friend WithEvents lbl_Anzahl2 As System.Windows.Forms.Label
    Friend WithEvents lbl_Anzahl1 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents nud_Spezialregister As System.Windows.Forms.NumericUpDown
    Friend WithEvents nud_Over_Range As System.Windows.Forms.NumericUpDown
    Friend WithEvents nud_Ausrastzähler As System.Windows.Forms.NumericUpDown
    Friend WithEvents nud_Einrastzähler As System.Windows.Forms.NumericUpDown
    Friend WithEvents cb_Fensterbreite As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Spezialregister As System.Windows.Forms.Label
    Friend WithEvents lbl_Over_Range As System.Windows.Forms.Label
    Friend WithEvents nud_Under_Range As System.Windows.Forms.NumericUpDown
    Friend WithEvents cb_Messzykluszeit As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Steigungsabgleich As System.Windows.Forms.Label
    Friend WithEvents lbl_Offsetabgleich As System.Windows.Forms.Label
    Friend WithEvents lbl_Sendezeit As System.Windows.Forms.Label
    Friend WithEvents lbl_Under_Range As System.Windows.Forms.Label
    Friend WithEvents lbl_Messzykluszeit As System.Windows.Forms.Label
    Friend WithEvents cb_lebenderAnalogausgang As System.Windows.Forms.CheckBox
    Friend WithEvents cb_Mittelwertbildung As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_Ausrastzähler As System.Windows.Forms.Label
    Friend WithEvents lbl_Einrastzähler As System.Windows.Forms.Label
    Friend WithEvents lbl_Fensterbreite As System.Windows.Forms.Label
End Class
