Partial Class frm_Hauptformular
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Hauptformular))
        Me.gb_Schaltpunkte_Art = New System.Windows.Forms.GroupBox()
        Me.lbl_Maßeinheit_Hysterese = New System.Windows.Forms.Label()
        Me.cb_Hysterese_Maßeinheit = New System.Windows.Forms.ComboBox()
        Me.rb_Schaltpunkte_Art_Bereichsüberwachung = New System.Windows.Forms.RadioButton()
        Me.rb_Schaltpunkte_Art_Grenzschalter = New System.Windows.Forms.RadioButton()
        Me.gb_Logo = New System.Windows.Forms.GroupBox()
        Me.pb_Logo = New System.Windows.Forms.PictureBox()
        Me.gp_Hauptformluar_Sensordaten = New System.Windows.Forms.GroupBox()
        Me.lbl_Sensordaten = New System.Windows.Forms.Label()
        Me.lbl_Sensordatenbeschriftungen = New System.Windows.Forms.Label()
        Me.gb_aktuelle_Werte = New System.Windows.Forms.GroupBox()
        Me.lbl_Ausgabe_Entfernung = New System.Windows.Forms.Label()
        Me.lbl_V_oder_mA = New System.Windows.Forms.Label()
        Me.lbl_mm = New System.Windows.Forms.Label()
        Me.lbl_Ausgabe_Analog_Beschriftung = New System.Windows.Forms.Label()
        Me.lbl_Ausgabe_Entfernung_Beschriftung = New System.Windows.Forms.Label()
        Me.lbl_Ausgabe_SP1 = New System.Windows.Forms.Label()
        Me.lbl_Ausgabe_SP2 = New System.Windows.Forms.Label()
        Me.lbl_Ausgabe_Analog = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tp_EinstellungDerAusgänge = New System.Windows.Forms.TabPage()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.lbl_V_oder_mA_auf_Analogausgang = New System.Windows.Forms.Label()
        Me.lbl_Hauptformular_Schaltpunkte = New System.Windows.Forms.Label()
        Me.tp_erweiterte_Sensorkonfiguration = New System.Windows.Forms.TabPage()
        Me.pnl_erweiterte_Sensorkonfiguration = New System.Windows.Forms.Panel()
        Me.nud_Sensoradresse = New System.Windows.Forms.NumericUpDown()
        Me.lbl_Sendezeit_auto = New System.Windows.Forms.Label()
        Me.lbl_SensoradresseBeschriftung = New System.Windows.Forms.Label()
        Me.cb_erweiterte_Sensorkonfiguration_Zahlensystem_der_Entfernungsausgabe = New System.Windows.Forms.ComboBox()
        Me.lbl_erweiterte_Sensorkonfiguration_Zahlensystem_der_Entfernungsausgabe = New System.Windows.Forms.Label()
        Me.lbl_Messzykluszeit = New System.Windows.Forms.Label()
        Me.nud_Sendezeit = New System.Windows.Forms.NumericUpDown()
        Me.nud_Offsetabgleich = New System.Windows.Forms.NumericUpDown()
        Me.cb_serielle_Ausgabe_aus = New System.Windows.Forms.CheckBox()
        Me.nud_Steigungsabgleich = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lbl_Fensterbreite = New System.Windows.Forms.Label()
        Me.lbl_Einrastzähler = New System.Windows.Forms.Label()
        Me.lbl_Anzahl3 = New System.Windows.Forms.Label()
        Me.lbl_Ausrastzähler = New System.Windows.Forms.Label()
        Me.lbl_Anzahl2 = New System.Windows.Forms.Label()
        Me.cb_Mittelwertbildung = New System.Windows.Forms.CheckBox()
        Me.lbl_Anzahl1 = New System.Windows.Forms.Label()
        Me.cb_lebenderAnalogausgang = New System.Windows.Forms.CheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lbl_Under_Range = New System.Windows.Forms.Label()
        Me.lbl_Sendezeit = New System.Windows.Forms.Label()
        Me.nud_Over_Range = New System.Windows.Forms.NumericUpDown()
        Me.lbl_Offsetabgleich = New System.Windows.Forms.Label()
        Me.nud_Ausrastzähler = New System.Windows.Forms.NumericUpDown()
        Me.lbl_Steigungsabgleich = New System.Windows.Forms.Label()
        Me.nud_Einrastzähler = New System.Windows.Forms.NumericUpDown()
        Me.cb_Messzykluszeit = New System.Windows.Forms.ComboBox()
        Me.cb_Fensterbreite = New System.Windows.Forms.ComboBox()
        Me.nud_Under_Range = New System.Windows.Forms.NumericUpDown()
        Me.lbl_Over_Range = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lbl_Hinweis = New System.Windows.Forms.Label()
        Me.cb_Mode2Bit1 = New System.Windows.Forms.CheckBox()
        Me.cb_Mode2Bit7 = New System.Windows.Forms.CheckBox()
        Me.cb_Mode2Bit6 = New System.Windows.Forms.CheckBox()
        Me.cb_Mode2Bit5 = New System.Windows.Forms.CheckBox()
        Me.cb_Mode2Bit4 = New System.Windows.Forms.CheckBox()
        Me.cb_Mode2Bit3 = New System.Windows.Forms.CheckBox()
        Me.lbl_Spezialregister = New System.Windows.Forms.Label()
        Me.nud_Spezialregister = New System.Windows.Forms.NumericUpDown()
        Me.tp_Direktfenster = New System.Windows.Forms.TabPage()
        Me.flp_Direktfenster_Kontexthilfe = New System.Windows.Forms.FlowLayoutPanel()
        Me.lbl_Direktfenster_Kontexthilfe = New System.Windows.Forms.Label()
        Me.rtb_Direktfenster_Kontexthilfe = New System.Windows.Forms.RichTextBox()
        Me.gb_Direktfenster_Eingabe = New System.Windows.Forms.GroupBox()
        Me.txt_Eingabe = New System.Windows.Forms.TextBox()
        Me.gb_DirektfensterBefehleMitParameter = New System.Windows.Forms.GroupBox()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.lbl_Direktfenster_AdresseEinstellen = New System.Windows.Forms.Label()
        Me.lbl_Direktfenster_AdresseEinstellen_Befehlssyntax = New System.Windows.Forms.Label()
        Me.lbl_Direktfenster_AnalogausgangOffset = New System.Windows.Forms.Label()
        Me.lbl_Direktfenster_AnalogausgangOffset_Befehlssyntax = New System.Windows.Forms.Label()
        Me.lbl_Direktfenster_AnalogausgangSpanne = New System.Windows.Forms.Label()
        Me.lbl_Direktfenster_AnalogausgangSpanne_Befehlssyntax = New System.Windows.Forms.Label()
        Me.lbl_Direktfenster_Underrangeeinstellung = New System.Windows.Forms.Label()
        Me.lbl_Direktfenster_Underrangeeinstellung_Befehlssyntax = New System.Windows.Forms.Label()
        Me.lbl_Direktfenster_MessfrequenzEinstellen = New System.Windows.Forms.Label()
        Me.lbl_Direktfenster_MessfrequenzEinstellen_Befehlssyntax = New System.Windows.Forms.Label()
        Me.lbl_Direktfenster_Sendezeit = New System.Windows.Forms.Label()
        Me.lbl_Direktfenster_Sendezeit_Befehlssyntax = New System.Windows.Forms.Label()
        Me.lbl_Direktfenster_Einrastzähler = New System.Windows.Forms.Label()
        Me.lbl_Direktfenster_Einrastzähler_Befehlssyntax = New System.Windows.Forms.Label()
        Me.lbl_Direktfenster_Austastzähler = New System.Windows.Forms.Label()
        Me.lbl_Direktfenster_Austastzähler_Befehlssyntax = New System.Windows.Forms.Label()
        Me.lbl_Direktfenster_OverrangeAustastung = New System.Windows.Forms.Label()
        Me.lbl_Direktfenster_OverrangeAustastung_Befehlssyntax = New System.Windows.Forms.Label()
        Me.lbl_Direktfenster_SpezielleFunktion = New System.Windows.Forms.Label()
        Me.lbl_Direktfenster_SpezielleFunktion_Befehlssyntax = New System.Windows.Forms.Label()
        Me.lbl_Direktfenster_Steigungsabgleich = New System.Windows.Forms.Label()
        Me.lbl_Direktfenster_Steigungsabgleich_Befehlssyntax = New System.Windows.Forms.Label()
        Me.lbl_Direktfenster_Offsetabgleich = New System.Windows.Forms.Label()
        Me.lbl_Direktfenster_Offsetabgleich_Befehlssyntax = New System.Windows.Forms.Label()
        Me.lbl_Direktfenster_Holdbetrieb = New System.Windows.Forms.Label()
        Me.lbl_Direktfenster_Holdbetrieb_Befehlssyntax = New System.Windows.Forms.Label()
        Me.lbl_Direktfenster_Moderegister = New System.Windows.Forms.Label()
        Me.lbl_Direktfenster_Moderegister_Befehlssyntax = New System.Windows.Forms.Label()
        Me.lbl_Direktfenster_Mode1register = New System.Windows.Forms.Label()
        Me.lbl_Direktfenster_Mode1register_Befehlssyntax = New System.Windows.Forms.Label()
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt1Position = New System.Windows.Forms.Label()
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt1Position_Befehlssyntax = New System.Windows.Forms.Label()
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt2Position = New System.Windows.Forms.Label()
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt2Position_Befehlssyntax = New System.Windows.Forms.Label()
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt1Hysterese = New System.Windows.Forms.Label()
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt1Hysterese_Befehlssyntax = New System.Windows.Forms.Label()
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt2Hysterese = New System.Windows.Forms.Label()
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt2Hysterese_Befehlssyntax = New System.Windows.Forms.Label()
        Me.gb_Direktfenster_Ausgabe = New System.Windows.Forms.GroupBox()
        Me.txt_Direktfenster_Ausgabe = New System.Windows.Forms.TextBox()
        Me.gb_DirektfensterBefehleOhneParameter = New System.Windows.Forms.GroupBox()
        Me.ts_Direktfenster_BefehleOhneParameter = New System.Windows.Forms.ToolStrip()
        Me.tsb_Direktfenster_Konfiguration_ausgeben = New System.Windows.Forms.ToolStripButton()
        Me.tsb_Direktfenster_Versionsnummer = New System.Windows.Forms.ToolStripButton()
        Me.tsb_Direktfenster_Schrankenfunktion = New System.Windows.Forms.ToolStripButton()
        Me.tsb_Direktfenster_TemperaturregisterAusgeben = New System.Windows.Forms.ToolStripButton()
        Me.tsb_Direktfenster_SpeichernDerEinstellung = New System.Windows.Forms.ToolStripButton()
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.lbl_Direktfenster_Konfiguration_ausgeben_Befehlssyntax = New System.Windows.Forms.Label()
        Me.lbl_Direktfenster_Versionsnummer_Befehlssyntax = New System.Windows.Forms.Label()
        Me.lbl_Direktfenster_TemperaturregisterAusgeben_Befehlssyntax = New System.Windows.Forms.Label()
        Me.lbl_Direktfenster_SpeichernDerEinstellung_Befehlssyntax = New System.Windows.Forms.Label()
        Me.lbl_Direktfenster_Schrankenfunktion_Befehlssyntax = New System.Windows.Forms.Label()
        Me.tp_Testfenster = New System.Windows.Forms.TabPage()
        Me.tlp_Testfenster = New System.Windows.Forms.TableLayoutPanel()
        Me.lbl_Testfenster_SP2 = New System.Windows.Forms.Label()
        Me.lbl_Testfenster_Ausgabe_Analog_Beschriftung = New System.Windows.Forms.Label()
        Me.lbl_Testfenster_SP1 = New System.Windows.Forms.Label()
        Me.lbl_Testfenster_Ausgabe_Analog = New System.Windows.Forms.Label()
        Me.lbl_Testfenster_Ausgabe_Entfernung_Beschriftung = New System.Windows.Forms.Label()
        Me.lbl_Testfenster_Ausgabe_Entfernung = New System.Windows.Forms.Label()
        Me.tp_Messwerte_speichern = New System.Windows.Forms.TabPage()
        Me.lbl_Messwerte_Hinweis_Icon = New System.Windows.Forms.Label()
        Me.lbl_Messwerte_Hinweis = New System.Windows.Forms.Label()
        Me.grp_Messwerte_speichern_Liste = New System.Windows.Forms.GroupBox()
        Me.btn_Messwerte_speichern_Liste_speichern = New System.Windows.Forms.Button()
        Me.btn_Messwerte_speichern_Liste_leeren = New System.Windows.Forms.Button()
        Me.grp_Messwerte_speichern_Intervall = New System.Windows.Forms.GroupBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lbl_Sekunden = New System.Windows.Forms.Label()
        Me.lbl_Minuten = New System.Windows.Forms.Label()
        Me.lbl_Stunden = New System.Windows.Forms.Label()
        Me.nud_Messwerte_speichern_Intervall_Sekunden = New System.Windows.Forms.NumericUpDown()
        Me.nud_Messwerte_speichern_Intervall_Minuten = New System.Windows.Forms.NumericUpDown()
        Me.nud_Messwerte_speichern_Intervall_Stunden = New System.Windows.Forms.NumericUpDown()
        Me.lv_Messwerte_speichern_Liste = New mod_Haupt.OptimizedListView()
        Me.ch_Nummer = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ch_Zeitstempel = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ch_Millisekunden = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ch_Entfernung = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ch_Zahlensystem = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.tp_Hilfe = New System.Windows.Forms.TabPage()
        Me.FlowLayoutPanel3 = New System.Windows.Forms.FlowLayoutPanel()
        Me.lblAnwendername = New System.Windows.Forms.Label()
        Me.lblAnwenderstraße = New System.Windows.Forms.Label()
        Me.lblAnwenderOrt = New System.Windows.Forms.Label()
        Me.lblAnwenderland = New System.Windows.Forms.Label()
        Me.lblAnwendertelefonnummerBeschriftung = New System.Windows.Forms.Label()
        Me.lblAnwendertelefonnummer = New System.Windows.Forms.Label()
        Me.lblAnwenderfaxnummerBeschriftung = New System.Windows.Forms.Label()
        Me.lblAnwenderfaxnummer = New System.Windows.Forms.Label()
        Me.lblAnwenderEmailBeschriftung = New System.Windows.Forms.Label()
        Me.lblAnwenderemail = New System.Windows.Forms.LinkLabel()
        Me.lblAnwenderinternetBeschriftung = New System.Windows.Forms.Label()
        Me.lblAnwenderinternet = New System.Windows.Forms.LinkLabel()
        Me.ll_Bedienungsanleitung_anzeigen = New System.Windows.Forms.LinkLabel()
        Me.ll_EMail_galterex = New System.Windows.Forms.LinkLabel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lbl_Programmierung = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tim_Messwerte_speichern = New System.Windows.Forms.Timer(Me.components)
        Me.tim_Autoentfernung = New System.Windows.Forms.Timer(Me.components)
        Me.lbl_Entfernung_angeben = New System.Windows.Forms.Label()
        Me.tb_Entfernung = New System.Windows.Forms.TrackBar()
        Me.ts_Hauptmenü = New System.Windows.Forms.ToolStrip()
        Me.tsddb_UDSProg = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsb_SensorSuchen = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsb_SensorInitialisieren = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsb_Offlinebetrieb = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsb_OfflinebetriebEinschalten = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsb_Offlinebetrieb_SensorWählen = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsb_SensorkonfigurationInDateiSpeichern = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsb_SensorkonfigurationAusDateiLaden = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsb_Sprache = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsb_Sprache_Deutsch = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsb_Sprache_English = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsb_Sprache_Francais = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmi_SensoradressierungÄndern = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmi_Beenden = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsb_SensorkonfigurationProgrammieren = New System.Windows.Forms.ToolStripButton()
        Me.tsb_Sensorausgabe = New mod_Haupt.VerbesserterTSB()
        Me.tsb_Autoentfernung = New System.Windows.Forms.ToolStripButton()
        Me.tim_EinmalVoltOdermALabelAusrichten = New System.Windows.Forms.Timer(Me.components)
        Me.tim_COMPortSchließenBeimProgrammBeenden = New System.Windows.Forms.Timer(Me.components)
        Me.timSchreibenInArbeitsspeicherDesSensorsWiederErlauben = New System.Windows.Forms.Timer(Me.components)
        Me.tim_ProgrammierenErlauben = New System.Windows.Forms.Timer(Me.components)
        Me.tim_ProgrammierenErlauben2 = New System.Windows.Forms.Timer(Me.components)
        Me.Schaltpunkt2 = New UDSProg.uc_Schaltpunkt()
        Me.Analogausgang = New UDSProg.uc_Schaltpunkt()
        Me.Schaltpunkt1 = New UDSProg.uc_Schaltpunkt()
        Me.gb_Schaltpunkte_Art.SuspendLayout
        Me.gb_Logo.SuspendLayout
        CType(Me.pb_Logo,System.ComponentModel.ISupportInitialize).BeginInit
        Me.gp_Hauptformluar_Sensordaten.SuspendLayout
        Me.gb_aktuelle_Werte.SuspendLayout
        Me.TabControl1.SuspendLayout
        Me.tp_EinstellungDerAusgänge.SuspendLayout
        Me.tp_erweiterte_Sensorkonfiguration.SuspendLayout
        Me.pnl_erweiterte_Sensorkonfiguration.SuspendLayout
        CType(Me.nud_Sensoradresse,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.nud_Sendezeit,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.nud_Offsetabgleich,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.nud_Steigungsabgleich,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.nud_Over_Range,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.nud_Ausrastzähler,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.nud_Einrastzähler,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.nud_Under_Range,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.PictureBox1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.nud_Spezialregister,System.ComponentModel.ISupportInitialize).BeginInit
        Me.tp_Direktfenster.SuspendLayout
        Me.flp_Direktfenster_Kontexthilfe.SuspendLayout
        Me.gb_Direktfenster_Eingabe.SuspendLayout
        Me.gb_DirektfensterBefehleMitParameter.SuspendLayout
        Me.FlowLayoutPanel1.SuspendLayout
        Me.gb_Direktfenster_Ausgabe.SuspendLayout
        Me.gb_DirektfensterBefehleOhneParameter.SuspendLayout
        Me.ts_Direktfenster_BefehleOhneParameter.SuspendLayout
        Me.FlowLayoutPanel2.SuspendLayout
        Me.tp_Testfenster.SuspendLayout
        Me.tlp_Testfenster.SuspendLayout
        Me.tp_Messwerte_speichern.SuspendLayout
        Me.grp_Messwerte_speichern_Liste.SuspendLayout
        Me.grp_Messwerte_speichern_Intervall.SuspendLayout
        CType(Me.nud_Messwerte_speichern_Intervall_Sekunden,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.nud_Messwerte_speichern_Intervall_Minuten,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.nud_Messwerte_speichern_Intervall_Stunden,System.ComponentModel.ISupportInitialize).BeginInit
        Me.tp_Hilfe.SuspendLayout
        Me.FlowLayoutPanel3.SuspendLayout
        CType(Me.tb_Entfernung,System.ComponentModel.ISupportInitialize).BeginInit
        Me.ts_Hauptmenü.SuspendLayout
        Me.SuspendLayout
        '
        'gb_Schaltpunkte_Art
        '
        Me.gb_Schaltpunkte_Art.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.gb_Schaltpunkte_Art.Controls.Add(Me.lbl_Maßeinheit_Hysterese)
        Me.gb_Schaltpunkte_Art.Controls.Add(Me.cb_Hysterese_Maßeinheit)
        Me.gb_Schaltpunkte_Art.Controls.Add(Me.rb_Schaltpunkte_Art_Bereichsüberwachung)
        Me.gb_Schaltpunkte_Art.Controls.Add(Me.rb_Schaltpunkte_Art_Grenzschalter)
        Me.gb_Schaltpunkte_Art.Location = New System.Drawing.Point(6, 127)
        Me.gb_Schaltpunkte_Art.Name = "gb_Schaltpunkte_Art"
        Me.gb_Schaltpunkte_Art.Size = New System.Drawing.Size(466, 52)
        Me.gb_Schaltpunkte_Art.TabIndex = 41
        Me.gb_Schaltpunkte_Art.TabStop = false
        Me.gb_Schaltpunkte_Art.Text = "_Art_"
        '
        'lbl_Maßeinheit_Hysterese
        '
        Me.lbl_Maßeinheit_Hysterese.AutoSize = true
        Me.lbl_Maßeinheit_Hysterese.Location = New System.Drawing.Point(266, 25)
        Me.lbl_Maßeinheit_Hysterese.Margin = New System.Windows.Forms.Padding(3)
        Me.lbl_Maßeinheit_Hysterese.Name = "lbl_Maßeinheit_Hysterese"
        Me.lbl_Maßeinheit_Hysterese.Size = New System.Drawing.Size(121, 13)
        Me.lbl_Maßeinheit_Hysterese.TabIndex = 150
        Me.lbl_Maßeinheit_Hysterese.Text = "_Maßeinheit Hysterese_"
        '
        'cb_Hysterese_Maßeinheit
        '
        Me.cb_Hysterese_Maßeinheit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_Hysterese_Maßeinheit.FormattingEnabled = true
        Me.cb_Hysterese_Maßeinheit.Items.AddRange(New Object() {"mm", "cm"})
        Me.cb_Hysterese_Maßeinheit.Location = New System.Drawing.Point(385, 22)
        Me.cb_Hysterese_Maßeinheit.Name = "cb_Hysterese_Maßeinheit"
        Me.cb_Hysterese_Maßeinheit.Size = New System.Drawing.Size(71, 21)
        Me.cb_Hysterese_Maßeinheit.TabIndex = 151
        '
        'rb_Schaltpunkte_Art_Bereichsüberwachung
        '
        Me.rb_Schaltpunkte_Art_Bereichsüberwachung.AutoSize = true
        Me.rb_Schaltpunkte_Art_Bereichsüberwachung.Location = New System.Drawing.Point(114, 23)
        Me.rb_Schaltpunkte_Art_Bereichsüberwachung.Name = "rb_Schaltpunkte_Art_Bereichsüberwachung"
        Me.rb_Schaltpunkte_Art_Bereichsüberwachung.Size = New System.Drawing.Size(143, 17)
        Me.rb_Schaltpunkte_Art_Bereichsüberwachung.TabIndex = 2
        Me.rb_Schaltpunkte_Art_Bereichsüberwachung.Text = "_Bereichsüberwachung_"
        Me.rb_Schaltpunkte_Art_Bereichsüberwachung.UseVisualStyleBackColor = true
        '
        'rb_Schaltpunkte_Art_Grenzschalter
        '
        Me.rb_Schaltpunkte_Art_Grenzschalter.AutoSize = true
        Me.rb_Schaltpunkte_Art_Grenzschalter.Location = New System.Drawing.Point(6, 23)
        Me.rb_Schaltpunkte_Art_Grenzschalter.Name = "rb_Schaltpunkte_Art_Grenzschalter"
        Me.rb_Schaltpunkte_Art_Grenzschalter.Size = New System.Drawing.Size(102, 17)
        Me.rb_Schaltpunkte_Art_Grenzschalter.TabIndex = 1
        Me.rb_Schaltpunkte_Art_Grenzschalter.Text = "_Grenzschalter_"
        Me.rb_Schaltpunkte_Art_Grenzschalter.UseVisualStyleBackColor = true
        '
        'gb_Logo
        '
        Me.gb_Logo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.gb_Logo.Controls.Add(Me.pb_Logo)
        Me.gb_Logo.Location = New System.Drawing.Point(480, 301)
        Me.gb_Logo.Name = "gb_Logo"
        Me.gb_Logo.Size = New System.Drawing.Size(147, 88)
        Me.gb_Logo.TabIndex = 41
        Me.gb_Logo.TabStop = false
        '
        'pb_Logo
        '
        Me.pb_Logo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top  _
            Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.pb_Logo.Location = New System.Drawing.Point(6, 12)
        Me.pb_Logo.Name = "pb_Logo"
        Me.pb_Logo.Size = New System.Drawing.Size(135, 70)
        Me.pb_Logo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pb_Logo.TabIndex = 0
        Me.pb_Logo.TabStop = false
        '
        'gp_Hauptformluar_Sensordaten
        '
        Me.gp_Hauptformluar_Sensordaten.Anchor = CType((System.Windows.Forms.AnchorStyles.Top  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.gp_Hauptformluar_Sensordaten.Controls.Add(Me.lbl_Sensordaten)
        Me.gp_Hauptformluar_Sensordaten.Controls.Add(Me.lbl_Sensordatenbeschriftungen)
        Me.gp_Hauptformluar_Sensordaten.Location = New System.Drawing.Point(480, 127)
        Me.gp_Hauptformluar_Sensordaten.Name = "gp_Hauptformluar_Sensordaten"
        Me.gp_Hauptformluar_Sensordaten.Size = New System.Drawing.Size(147, 86)
        Me.gp_Hauptformluar_Sensordaten.TabIndex = 42
        Me.gp_Hauptformluar_Sensordaten.TabStop = false
        Me.gp_Hauptformluar_Sensordaten.Text = "_Sensordaten_"
        '
        'lbl_Sensordaten
        '
        Me.lbl_Sensordaten.Location = New System.Drawing.Point(87, 16)
        Me.lbl_Sensordaten.Name = "lbl_Sensordaten"
        Me.lbl_Sensordaten.Size = New System.Drawing.Size(54, 69)
        Me.lbl_Sensordaten.TabIndex = 1
        Me.lbl_Sensordaten.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_Sensordatenbeschriftungen
        '
        Me.lbl_Sensordatenbeschriftungen.Location = New System.Drawing.Point(6, 16)
        Me.lbl_Sensordatenbeschriftungen.Name = "lbl_Sensordatenbeschriftungen"
        Me.lbl_Sensordatenbeschriftungen.Size = New System.Drawing.Size(79, 69)
        Me.lbl_Sensordatenbeschriftungen.TabIndex = 0
        Me.lbl_Sensordatenbeschriftungen.Text = "MinRange:"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"MaxRange:"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"Typ:"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"Interface:"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"Frequenz:"
        '
        'gb_aktuelle_Werte
        '
        Me.gb_aktuelle_Werte.Anchor = CType((System.Windows.Forms.AnchorStyles.Top  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.gb_aktuelle_Werte.Controls.Add(Me.lbl_Ausgabe_Entfernung)
        Me.gb_aktuelle_Werte.Controls.Add(Me.lbl_V_oder_mA)
        Me.gb_aktuelle_Werte.Controls.Add(Me.lbl_mm)
        Me.gb_aktuelle_Werte.Controls.Add(Me.lbl_Ausgabe_Analog_Beschriftung)
        Me.gb_aktuelle_Werte.Controls.Add(Me.lbl_Ausgabe_Entfernung_Beschriftung)
        Me.gb_aktuelle_Werte.Controls.Add(Me.lbl_Ausgabe_SP1)
        Me.gb_aktuelle_Werte.Controls.Add(Me.lbl_Ausgabe_SP2)
        Me.gb_aktuelle_Werte.Controls.Add(Me.lbl_Ausgabe_Analog)
        Me.gb_aktuelle_Werte.Location = New System.Drawing.Point(480, 218)
        Me.gb_aktuelle_Werte.Name = "gb_aktuelle_Werte"
        Me.gb_aktuelle_Werte.Size = New System.Drawing.Size(147, 83)
        Me.gb_aktuelle_Werte.TabIndex = 43
        Me.gb_aktuelle_Werte.TabStop = false
        Me.gb_aktuelle_Werte.Text = "_aktuelle Werte_"
        '
        'lbl_Ausgabe_Entfernung
        '
        Me.lbl_Ausgabe_Entfernung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Ausgabe_Entfernung.Font = New System.Drawing.Font("Lucida Console", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lbl_Ausgabe_Entfernung.Location = New System.Drawing.Point(76, 16)
        Me.lbl_Ausgabe_Entfernung.Name = "lbl_Ausgabe_Entfernung"
        Me.lbl_Ausgabe_Entfernung.Size = New System.Drawing.Size(44, 15)
        Me.lbl_Ausgabe_Entfernung.TabIndex = 0
        Me.lbl_Ausgabe_Entfernung.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'lbl_V_oder_mA
        '
        Me.lbl_V_oder_mA.AutoSize = true
        Me.lbl_V_oder_mA.Location = New System.Drawing.Point(121, 38)
        Me.lbl_V_oder_mA.Name = "lbl_V_oder_mA"
        Me.lbl_V_oder_mA.Size = New System.Drawing.Size(14, 13)
        Me.lbl_V_oder_mA.TabIndex = 40
        Me.lbl_V_oder_mA.Text = "V"
        '
        'lbl_mm
        '
        Me.lbl_mm.AutoSize = true
        Me.lbl_mm.Location = New System.Drawing.Point(121, 17)
        Me.lbl_mm.Name = "lbl_mm"
        Me.lbl_mm.Size = New System.Drawing.Size(23, 13)
        Me.lbl_mm.TabIndex = 34
        Me.lbl_mm.Text = "mm"
        '
        'lbl_Ausgabe_Analog_Beschriftung
        '
        Me.lbl_Ausgabe_Analog_Beschriftung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Ausgabe_Analog_Beschriftung.Location = New System.Drawing.Point(6, 36)
        Me.lbl_Ausgabe_Analog_Beschriftung.Name = "lbl_Ausgabe_Analog_Beschriftung"
        Me.lbl_Ausgabe_Analog_Beschriftung.Size = New System.Drawing.Size(65, 15)
        Me.lbl_Ausgabe_Analog_Beschriftung.TabIndex = 9
        Me.lbl_Ausgabe_Analog_Beschriftung.Text = "_Analog_"
        '
        'lbl_Ausgabe_Entfernung_Beschriftung
        '
        Me.lbl_Ausgabe_Entfernung_Beschriftung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Ausgabe_Entfernung_Beschriftung.Location = New System.Drawing.Point(6, 16)
        Me.lbl_Ausgabe_Entfernung_Beschriftung.Name = "lbl_Ausgabe_Entfernung_Beschriftung"
        Me.lbl_Ausgabe_Entfernung_Beschriftung.Size = New System.Drawing.Size(65, 15)
        Me.lbl_Ausgabe_Entfernung_Beschriftung.TabIndex = 8
        Me.lbl_Ausgabe_Entfernung_Beschriftung.Text = "_Entfernung_"
        '
        'lbl_Ausgabe_SP1
        '
        Me.lbl_Ausgabe_SP1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Ausgabe_SP1.Location = New System.Drawing.Point(6, 56)
        Me.lbl_Ausgabe_SP1.Name = "lbl_Ausgabe_SP1"
        Me.lbl_Ausgabe_SP1.Size = New System.Drawing.Size(65, 15)
        Me.lbl_Ausgabe_SP1.TabIndex = 4
        Me.lbl_Ausgabe_SP1.Text = "SP1"
        Me.lbl_Ausgabe_SP1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Ausgabe_SP2
        '
        Me.lbl_Ausgabe_SP2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Ausgabe_SP2.Location = New System.Drawing.Point(76, 56)
        Me.lbl_Ausgabe_SP2.Name = "lbl_Ausgabe_SP2"
        Me.lbl_Ausgabe_SP2.Size = New System.Drawing.Size(65, 15)
        Me.lbl_Ausgabe_SP2.TabIndex = 3
        Me.lbl_Ausgabe_SP2.Text = "SP2"
        Me.lbl_Ausgabe_SP2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Ausgabe_Analog
        '
        Me.lbl_Ausgabe_Analog.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Ausgabe_Analog.Location = New System.Drawing.Point(76, 36)
        Me.lbl_Ausgabe_Analog.Name = "lbl_Ausgabe_Analog"
        Me.lbl_Ausgabe_Analog.Size = New System.Drawing.Size(44, 15)
        Me.lbl_Ausgabe_Analog.TabIndex = 1
        Me.lbl_Ausgabe_Analog.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top  _
            Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.tp_EinstellungDerAusgänge)
        Me.TabControl1.Controls.Add(Me.tp_erweiterte_Sensorkonfiguration)
        Me.TabControl1.Controls.Add(Me.tp_Direktfenster)
        Me.TabControl1.Controls.Add(Me.tp_Testfenster)
        Me.TabControl1.Controls.Add(Me.tp_Messwerte_speichern)
        Me.TabControl1.Controls.Add(Me.tp_Hilfe)
        Me.TabControl1.Location = New System.Drawing.Point(-5, 28)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(642, 421)
        Me.TabControl1.TabIndex = 45
        '
        'tp_EinstellungDerAusgänge
        '
        Me.tp_EinstellungDerAusgänge.BackColor = System.Drawing.Color.Transparent
        Me.tp_EinstellungDerAusgänge.Controls.Add(Me.TextBox1)
        Me.tp_EinstellungDerAusgänge.Controls.Add(Me.lbl_V_oder_mA_auf_Analogausgang)
        Me.tp_EinstellungDerAusgänge.Controls.Add(Me.lbl_Hauptformular_Schaltpunkte)
        Me.tp_EinstellungDerAusgänge.Controls.Add(Me.Schaltpunkt2)
        Me.tp_EinstellungDerAusgänge.Controls.Add(Me.gb_Schaltpunkte_Art)
        Me.tp_EinstellungDerAusgänge.Controls.Add(Me.Analogausgang)
        Me.tp_EinstellungDerAusgänge.Controls.Add(Me.gb_aktuelle_Werte)
        Me.tp_EinstellungDerAusgänge.Controls.Add(Me.gb_Logo)
        Me.tp_EinstellungDerAusgänge.Controls.Add(Me.gp_Hauptformluar_Sensordaten)
        Me.tp_EinstellungDerAusgänge.Controls.Add(Me.Schaltpunkt1)
        Me.tp_EinstellungDerAusgänge.Location = New System.Drawing.Point(4, 22)
        Me.tp_EinstellungDerAusgänge.Name = "tp_EinstellungDerAusgänge"
        Me.tp_EinstellungDerAusgänge.Padding = New System.Windows.Forms.Padding(3)
        Me.tp_EinstellungDerAusgänge.Size = New System.Drawing.Size(634, 395)
        Me.tp_EinstellungDerAusgänge.TabIndex = 0
        Me.tp_EinstellungDerAusgänge.Text = "_Einstellung_der_Ausgänge_"
        Me.tp_EinstellungDerAusgänge.UseVisualStyleBackColor = true
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(198, 128)
        Me.TextBox1.Multiline = true
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox1.Size = New System.Drawing.Size(238, 139)
        Me.TextBox1.TabIndex = 159
        '
        'lbl_V_oder_mA_auf_Analogausgang
        '
        Me.lbl_V_oder_mA_auf_Analogausgang.BackColor = System.Drawing.Color.Transparent
        Me.lbl_V_oder_mA_auf_Analogausgang.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.25!)
        Me.lbl_V_oder_mA_auf_Analogausgang.Location = New System.Drawing.Point(234, 14)
        Me.lbl_V_oder_mA_auf_Analogausgang.Name = "lbl_V_oder_mA_auf_Analogausgang"
        Me.lbl_V_oder_mA_auf_Analogausgang.Size = New System.Drawing.Size(20, 10)
        Me.lbl_V_oder_mA_auf_Analogausgang.TabIndex = 51
        Me.lbl_V_oder_mA_auf_Analogausgang.Text = "mA"
        '
        'lbl_Hauptformular_Schaltpunkte
        '
        Me.lbl_Hauptformular_Schaltpunkte.AutoSize = true
        Me.lbl_Hauptformular_Schaltpunkte.Location = New System.Drawing.Point(6, 111)
        Me.lbl_Hauptformular_Schaltpunkte.Name = "lbl_Hauptformular_Schaltpunkte"
        Me.lbl_Hauptformular_Schaltpunkte.Size = New System.Drawing.Size(70, 13)
        Me.lbl_Hauptformular_Schaltpunkte.TabIndex = 151
        Me.lbl_Hauptformular_Schaltpunkte.Text = "Schaltpunkte"
        '
        'tp_erweiterte_Sensorkonfiguration
        '
        Me.tp_erweiterte_Sensorkonfiguration.BackColor = System.Drawing.Color.Transparent
        Me.tp_erweiterte_Sensorkonfiguration.Controls.Add(Me.pnl_erweiterte_Sensorkonfiguration)
        Me.tp_erweiterte_Sensorkonfiguration.Controls.Add(Me.PictureBox1)
        Me.tp_erweiterte_Sensorkonfiguration.Controls.Add(Me.lbl_Hinweis)
        Me.tp_erweiterte_Sensorkonfiguration.Controls.Add(Me.cb_Mode2Bit1)
        Me.tp_erweiterte_Sensorkonfiguration.Controls.Add(Me.cb_Mode2Bit7)
        Me.tp_erweiterte_Sensorkonfiguration.Controls.Add(Me.cb_Mode2Bit6)
        Me.tp_erweiterte_Sensorkonfiguration.Controls.Add(Me.cb_Mode2Bit5)
        Me.tp_erweiterte_Sensorkonfiguration.Controls.Add(Me.cb_Mode2Bit4)
        Me.tp_erweiterte_Sensorkonfiguration.Controls.Add(Me.cb_Mode2Bit3)
        Me.tp_erweiterte_Sensorkonfiguration.Controls.Add(Me.lbl_Spezialregister)
        Me.tp_erweiterte_Sensorkonfiguration.Controls.Add(Me.nud_Spezialregister)
        Me.tp_erweiterte_Sensorkonfiguration.Location = New System.Drawing.Point(4, 22)
        Me.tp_erweiterte_Sensorkonfiguration.Name = "tp_erweiterte_Sensorkonfiguration"
        Me.tp_erweiterte_Sensorkonfiguration.Padding = New System.Windows.Forms.Padding(3)
        Me.tp_erweiterte_Sensorkonfiguration.Size = New System.Drawing.Size(634, 395)
        Me.tp_erweiterte_Sensorkonfiguration.TabIndex = 1
        Me.tp_erweiterte_Sensorkonfiguration.Text = "_Erweiterte Sensorkonfiguration_"
        Me.tp_erweiterte_Sensorkonfiguration.UseVisualStyleBackColor = true
        '
        'pnl_erweiterte_Sensorkonfiguration
        '
        Me.pnl_erweiterte_Sensorkonfiguration.Controls.Add(Me.nud_Sensoradresse)
        Me.pnl_erweiterte_Sensorkonfiguration.Controls.Add(Me.lbl_Sendezeit_auto)
        Me.pnl_erweiterte_Sensorkonfiguration.Controls.Add(Me.lbl_SensoradresseBeschriftung)
        Me.pnl_erweiterte_Sensorkonfiguration.Controls.Add(Me.cb_erweiterte_Sensorkonfiguration_Zahlensystem_der_Entfernungsausgabe)
        Me.pnl_erweiterte_Sensorkonfiguration.Controls.Add(Me.lbl_erweiterte_Sensorkonfiguration_Zahlensystem_der_Entfernungsausgabe)
        Me.pnl_erweiterte_Sensorkonfiguration.Controls.Add(Me.lbl_Messzykluszeit)
        Me.pnl_erweiterte_Sensorkonfiguration.Controls.Add(Me.nud_Sendezeit)
        Me.pnl_erweiterte_Sensorkonfiguration.Controls.Add(Me.nud_Offsetabgleich)
        Me.pnl_erweiterte_Sensorkonfiguration.Controls.Add(Me.cb_serielle_Ausgabe_aus)
        Me.pnl_erweiterte_Sensorkonfiguration.Controls.Add(Me.nud_Steigungsabgleich)
        Me.pnl_erweiterte_Sensorkonfiguration.Controls.Add(Me.Label6)
        Me.pnl_erweiterte_Sensorkonfiguration.Controls.Add(Me.Label1)
        Me.pnl_erweiterte_Sensorkonfiguration.Controls.Add(Me.Label2)
        Me.pnl_erweiterte_Sensorkonfiguration.Controls.Add(Me.Label4)
        Me.pnl_erweiterte_Sensorkonfiguration.Controls.Add(Me.lbl_Fensterbreite)
        Me.pnl_erweiterte_Sensorkonfiguration.Controls.Add(Me.lbl_Einrastzähler)
        Me.pnl_erweiterte_Sensorkonfiguration.Controls.Add(Me.lbl_Anzahl3)
        Me.pnl_erweiterte_Sensorkonfiguration.Controls.Add(Me.lbl_Ausrastzähler)
        Me.pnl_erweiterte_Sensorkonfiguration.Controls.Add(Me.lbl_Anzahl2)
        Me.pnl_erweiterte_Sensorkonfiguration.Controls.Add(Me.cb_Mittelwertbildung)
        Me.pnl_erweiterte_Sensorkonfiguration.Controls.Add(Me.lbl_Anzahl1)
        Me.pnl_erweiterte_Sensorkonfiguration.Controls.Add(Me.cb_lebenderAnalogausgang)
        Me.pnl_erweiterte_Sensorkonfiguration.Controls.Add(Me.Label13)
        Me.pnl_erweiterte_Sensorkonfiguration.Controls.Add(Me.lbl_Under_Range)
        Me.pnl_erweiterte_Sensorkonfiguration.Controls.Add(Me.lbl_Sendezeit)
        Me.pnl_erweiterte_Sensorkonfiguration.Controls.Add(Me.nud_Over_Range)
        Me.pnl_erweiterte_Sensorkonfiguration.Controls.Add(Me.lbl_Offsetabgleich)
        Me.pnl_erweiterte_Sensorkonfiguration.Controls.Add(Me.nud_Ausrastzähler)
        Me.pnl_erweiterte_Sensorkonfiguration.Controls.Add(Me.lbl_Steigungsabgleich)
        Me.pnl_erweiterte_Sensorkonfiguration.Controls.Add(Me.nud_Einrastzähler)
        Me.pnl_erweiterte_Sensorkonfiguration.Controls.Add(Me.cb_Messzykluszeit)
        Me.pnl_erweiterte_Sensorkonfiguration.Controls.Add(Me.cb_Fensterbreite)
        Me.pnl_erweiterte_Sensorkonfiguration.Controls.Add(Me.nud_Under_Range)
        Me.pnl_erweiterte_Sensorkonfiguration.Controls.Add(Me.lbl_Over_Range)
        Me.pnl_erweiterte_Sensorkonfiguration.Location = New System.Drawing.Point(6, 6)
        Me.pnl_erweiterte_Sensorkonfiguration.Name = "pnl_erweiterte_Sensorkonfiguration"
        Me.pnl_erweiterte_Sensorkonfiguration.Size = New System.Drawing.Size(622, 167)
        Me.pnl_erweiterte_Sensorkonfiguration.TabIndex = 147
        '
        'nud_Sensoradresse
        '
        Me.nud_Sensoradresse.Location = New System.Drawing.Point(114, 132)
        Me.nud_Sensoradresse.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nud_Sensoradresse.Name = "nud_Sensoradresse"
        Me.nud_Sensoradresse.Size = New System.Drawing.Size(70, 20)
        Me.nud_Sensoradresse.TabIndex = 154
        Me.nud_Sensoradresse.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'lbl_Sendezeit_auto
        '
        Me.lbl_Sendezeit_auto.BackColor = System.Drawing.Color.White
        Me.lbl_Sendezeit_auto.Location = New System.Drawing.Point(117, 56)
        Me.lbl_Sendezeit_auto.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Sendezeit_auto.Name = "lbl_Sendezeit_auto"
        Me.lbl_Sendezeit_auto.Size = New System.Drawing.Size(50, 16)
        Me.lbl_Sendezeit_auto.TabIndex = 151
        Me.lbl_Sendezeit_auto.Text = "auto"
        '
        'lbl_SensoradresseBeschriftung
        '
        Me.lbl_SensoradresseBeschriftung.Location = New System.Drawing.Point(6, 134)
        Me.lbl_SensoradresseBeschriftung.Margin = New System.Windows.Forms.Padding(3)
        Me.lbl_SensoradresseBeschriftung.Name = "lbl_SensoradresseBeschriftung"
        Me.lbl_SensoradresseBeschriftung.Size = New System.Drawing.Size(103, 13)
        Me.lbl_SensoradresseBeschriftung.TabIndex = 150
        Me.lbl_SensoradresseBeschriftung.Text = "_Sensoradresse_"
        Me.lbl_SensoradresseBeschriftung.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cb_erweiterte_Sensorkonfiguration_Zahlensystem_der_Entfernungsausgabe
        '
        Me.cb_erweiterte_Sensorkonfiguration_Zahlensystem_der_Entfernungsausgabe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_erweiterte_Sensorkonfiguration_Zahlensystem_der_Entfernungsausgabe.FormattingEnabled = true
        Me.cb_erweiterte_Sensorkonfiguration_Zahlensystem_der_Entfernungsausgabe.Items.AddRange(New Object() {"BCD", "HEX"})
        Me.cb_erweiterte_Sensorkonfiguration_Zahlensystem_der_Entfernungsausgabe.Location = New System.Drawing.Point(326, 106)
        Me.cb_erweiterte_Sensorkonfiguration_Zahlensystem_der_Entfernungsausgabe.Name = "cb_erweiterte_Sensorkonfiguration_Zahlensystem_der_Entfernungsausgabe"
        Me.cb_erweiterte_Sensorkonfiguration_Zahlensystem_der_Entfernungsausgabe.Size = New System.Drawing.Size(71, 21)
        Me.cb_erweiterte_Sensorkonfiguration_Zahlensystem_der_Entfernungsausgabe.TabIndex = 147
        '
        'lbl_erweiterte_Sensorkonfiguration_Zahlensystem_der_Entfernungsausgabe
        '
        Me.lbl_erweiterte_Sensorkonfiguration_Zahlensystem_der_Entfernungsausgabe.Location = New System.Drawing.Point(199, 103)
        Me.lbl_erweiterte_Sensorkonfiguration_Zahlensystem_der_Entfernungsausgabe.Margin = New System.Windows.Forms.Padding(3)
        Me.lbl_erweiterte_Sensorkonfiguration_Zahlensystem_der_Entfernungsausgabe.Name = "lbl_erweiterte_Sensorkonfiguration_Zahlensystem_der_Entfernungsausgabe"
        Me.lbl_erweiterte_Sensorkonfiguration_Zahlensystem_der_Entfernungsausgabe.Size = New System.Drawing.Size(121, 29)
        Me.lbl_erweiterte_Sensorkonfiguration_Zahlensystem_der_Entfernungsausgabe.TabIndex = 146
        Me.lbl_erweiterte_Sensorkonfiguration_Zahlensystem_der_Entfernungsausgabe.Text = "Zahlensystem der Entfernungsausgabe"
        Me.lbl_erweiterte_Sensorkonfiguration_Zahlensystem_der_Entfernungsausgabe.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_Messzykluszeit
        '
        Me.lbl_Messzykluszeit.Location = New System.Drawing.Point(9, 5)
        Me.lbl_Messzykluszeit.Margin = New System.Windows.Forms.Padding(3)
        Me.lbl_Messzykluszeit.Name = "lbl_Messzykluszeit"
        Me.lbl_Messzykluszeit.Size = New System.Drawing.Size(100, 13)
        Me.lbl_Messzykluszeit.TabIndex = 110
        Me.lbl_Messzykluszeit.Text = "_Messzykluszeit_"
        Me.lbl_Messzykluszeit.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'nud_Sendezeit
        '
        Me.nud_Sendezeit.Location = New System.Drawing.Point(115, 54)
        Me.nud_Sendezeit.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nud_Sendezeit.Name = "nud_Sendezeit"
        Me.nud_Sendezeit.Size = New System.Drawing.Size(70, 20)
        Me.nud_Sendezeit.TabIndex = 117
        '
        'nud_Offsetabgleich
        '
        Me.nud_Offsetabgleich.Location = New System.Drawing.Point(115, 80)
        Me.nud_Offsetabgleich.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nud_Offsetabgleich.Name = "nud_Offsetabgleich"
        Me.nud_Offsetabgleich.Size = New System.Drawing.Size(70, 20)
        Me.nud_Offsetabgleich.TabIndex = 118
        '
        'cb_serielle_Ausgabe_aus
        '
        Me.cb_serielle_Ausgabe_aus.AutoSize = true
        Me.cb_serielle_Ausgabe_aus.Location = New System.Drawing.Point(460, 30)
        Me.cb_serielle_Ausgabe_aus.Name = "cb_serielle_Ausgabe_aus"
        Me.cb_serielle_Ausgabe_aus.Size = New System.Drawing.Size(129, 17)
        Me.cb_serielle_Ausgabe_aus.TabIndex = 144
        Me.cb_serielle_Ausgabe_aus.Text = "_serielle Ausgabe aus"
        Me.cb_serielle_Ausgabe_aus.UseVisualStyleBackColor = true
        '
        'nud_Steigungsabgleich
        '
        Me.nud_Steigungsabgleich.Location = New System.Drawing.Point(115, 106)
        Me.nud_Steigungsabgleich.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nud_Steigungsabgleich.Name = "nud_Steigungsabgleich"
        Me.nud_Steigungsabgleich.Size = New System.Drawing.Size(70, 20)
        Me.nud_Steigungsabgleich.TabIndex = 119
        '
        'Label6
        '
        Me.Label6.AutoSize = true
        Me.Label6.Location = New System.Drawing.Point(191, 4)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(20, 13)
        Me.Label6.TabIndex = 120
        Me.Label6.Text = "ms"
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Location = New System.Drawing.Point(191, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(21, 13)
        Me.Label1.TabIndex = 121
        Me.Label1.Text = "cm"
        '
        'Label2
        '
        Me.Label2.AutoSize = true
        Me.Label2.Location = New System.Drawing.Point(191, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 13)
        Me.Label2.TabIndex = 122
        Me.Label2.Text = "x10μs"
        '
        'Label4
        '
        Me.Label4.AutoSize = true
        Me.Label4.Location = New System.Drawing.Point(191, 82)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(23, 13)
        Me.Label4.TabIndex = 123
        Me.Label4.Text = "mm"
        '
        'lbl_Fensterbreite
        '
        Me.lbl_Fensterbreite.Location = New System.Drawing.Point(217, 5)
        Me.lbl_Fensterbreite.Margin = New System.Windows.Forms.Padding(3)
        Me.lbl_Fensterbreite.Name = "lbl_Fensterbreite"
        Me.lbl_Fensterbreite.Size = New System.Drawing.Size(103, 13)
        Me.lbl_Fensterbreite.TabIndex = 124
        Me.lbl_Fensterbreite.Text = "_Fensterbreite"
        Me.lbl_Fensterbreite.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_Einrastzähler
        '
        Me.lbl_Einrastzähler.Location = New System.Drawing.Point(235, 32)
        Me.lbl_Einrastzähler.Margin = New System.Windows.Forms.Padding(3)
        Me.lbl_Einrastzähler.Name = "lbl_Einrastzähler"
        Me.lbl_Einrastzähler.Size = New System.Drawing.Size(86, 13)
        Me.lbl_Einrastzähler.TabIndex = 125
        Me.lbl_Einrastzähler.Text = "_Einrastzähler"
        Me.lbl_Einrastzähler.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_Anzahl3
        '
        Me.lbl_Anzahl3.AutoSize = true
        Me.lbl_Anzahl3.Location = New System.Drawing.Point(403, 82)
        Me.lbl_Anzahl3.Name = "lbl_Anzahl3"
        Me.lbl_Anzahl3.Size = New System.Drawing.Size(28, 13)
        Me.lbl_Anzahl3.TabIndex = 137
        Me.lbl_Anzahl3.Text = "Anz."
        '
        'lbl_Ausrastzähler
        '
        Me.lbl_Ausrastzähler.Location = New System.Drawing.Point(232, 58)
        Me.lbl_Ausrastzähler.Margin = New System.Windows.Forms.Padding(3)
        Me.lbl_Ausrastzähler.Name = "lbl_Ausrastzähler"
        Me.lbl_Ausrastzähler.Size = New System.Drawing.Size(89, 13)
        Me.lbl_Ausrastzähler.TabIndex = 126
        Me.lbl_Ausrastzähler.Text = "_Ausrastzähler"
        Me.lbl_Ausrastzähler.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_Anzahl2
        '
        Me.lbl_Anzahl2.AutoSize = true
        Me.lbl_Anzahl2.Location = New System.Drawing.Point(403, 56)
        Me.lbl_Anzahl2.Name = "lbl_Anzahl2"
        Me.lbl_Anzahl2.Size = New System.Drawing.Size(28, 13)
        Me.lbl_Anzahl2.TabIndex = 136
        Me.lbl_Anzahl2.Text = "Anz."
        '
        'cb_Mittelwertbildung
        '
        Me.cb_Mittelwertbildung.AutoSize = true
        Me.cb_Mittelwertbildung.Location = New System.Drawing.Point(460, 3)
        Me.cb_Mittelwertbildung.Name = "cb_Mittelwertbildung"
        Me.cb_Mittelwertbildung.Size = New System.Drawing.Size(111, 17)
        Me.cb_Mittelwertbildung.TabIndex = 108
        Me.cb_Mittelwertbildung.Text = "_Mittelwertbildung"
        Me.cb_Mittelwertbildung.UseVisualStyleBackColor = true
        '
        'lbl_Anzahl1
        '
        Me.lbl_Anzahl1.AutoSize = true
        Me.lbl_Anzahl1.Location = New System.Drawing.Point(403, 30)
        Me.lbl_Anzahl1.Name = "lbl_Anzahl1"
        Me.lbl_Anzahl1.Size = New System.Drawing.Size(39, 13)
        Me.lbl_Anzahl1.TabIndex = 135
        Me.lbl_Anzahl1.Text = "Anzahl"
        '
        'cb_lebenderAnalogausgang
        '
        Me.cb_lebenderAnalogausgang.AutoSize = true
        Me.cb_lebenderAnalogausgang.Location = New System.Drawing.Point(460, 56)
        Me.cb_lebenderAnalogausgang.Name = "cb_lebenderAnalogausgang"
        Me.cb_lebenderAnalogausgang.Size = New System.Drawing.Size(148, 17)
        Me.cb_lebenderAnalogausgang.TabIndex = 109
        Me.cb_lebenderAnalogausgang.Text = "Lebender Analogausgang"
        Me.cb_lebenderAnalogausgang.UseVisualStyleBackColor = true
        '
        'Label13
        '
        Me.Label13.AutoSize = true
        Me.Label13.Location = New System.Drawing.Point(403, 4)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(23, 13)
        Me.Label13.TabIndex = 134
        Me.Label13.Text = "mm"
        '
        'lbl_Under_Range
        '
        Me.lbl_Under_Range.Location = New System.Drawing.Point(12, 32)
        Me.lbl_Under_Range.Margin = New System.Windows.Forms.Padding(3)
        Me.lbl_Under_Range.Name = "lbl_Under_Range"
        Me.lbl_Under_Range.Size = New System.Drawing.Size(98, 13)
        Me.lbl_Under_Range.TabIndex = 111
        Me.lbl_Under_Range.Text = "_Under Range_"
        Me.lbl_Under_Range.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_Sendezeit
        '
        Me.lbl_Sendezeit.Location = New System.Drawing.Point(11, 58)
        Me.lbl_Sendezeit.Margin = New System.Windows.Forms.Padding(3)
        Me.lbl_Sendezeit.Name = "lbl_Sendezeit"
        Me.lbl_Sendezeit.Size = New System.Drawing.Size(98, 13)
        Me.lbl_Sendezeit.TabIndex = 112
        Me.lbl_Sendezeit.Text = "_Sendezeit_"
        Me.lbl_Sendezeit.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'nud_Over_Range
        '
        Me.nud_Over_Range.Location = New System.Drawing.Point(327, 80)
        Me.nud_Over_Range.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nud_Over_Range.Name = "nud_Over_Range"
        Me.nud_Over_Range.Size = New System.Drawing.Size(70, 20)
        Me.nud_Over_Range.TabIndex = 132
        '
        'lbl_Offsetabgleich
        '
        Me.lbl_Offsetabgleich.Location = New System.Drawing.Point(8, 84)
        Me.lbl_Offsetabgleich.Margin = New System.Windows.Forms.Padding(3)
        Me.lbl_Offsetabgleich.Name = "lbl_Offsetabgleich"
        Me.lbl_Offsetabgleich.Size = New System.Drawing.Size(101, 13)
        Me.lbl_Offsetabgleich.TabIndex = 113
        Me.lbl_Offsetabgleich.Text = "_Offsetabgleich"
        Me.lbl_Offsetabgleich.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'nud_Ausrastzähler
        '
        Me.nud_Ausrastzähler.Location = New System.Drawing.Point(327, 54)
        Me.nud_Ausrastzähler.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nud_Ausrastzähler.Name = "nud_Ausrastzähler"
        Me.nud_Ausrastzähler.Size = New System.Drawing.Size(70, 20)
        Me.nud_Ausrastzähler.TabIndex = 131
        '
        'lbl_Steigungsabgleich
        '
        Me.lbl_Steigungsabgleich.Location = New System.Drawing.Point(5, 109)
        Me.lbl_Steigungsabgleich.Margin = New System.Windows.Forms.Padding(3)
        Me.lbl_Steigungsabgleich.Name = "lbl_Steigungsabgleich"
        Me.lbl_Steigungsabgleich.Size = New System.Drawing.Size(104, 13)
        Me.lbl_Steigungsabgleich.TabIndex = 114
        Me.lbl_Steigungsabgleich.Text = "_Steigungsabgleich"
        Me.lbl_Steigungsabgleich.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'nud_Einrastzähler
        '
        Me.nud_Einrastzähler.Location = New System.Drawing.Point(327, 28)
        Me.nud_Einrastzähler.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nud_Einrastzähler.Name = "nud_Einrastzähler"
        Me.nud_Einrastzähler.Size = New System.Drawing.Size(70, 20)
        Me.nud_Einrastzähler.TabIndex = 130
        '
        'cb_Messzykluszeit
        '
        Me.cb_Messzykluszeit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_Messzykluszeit.FormattingEnabled = true
        Me.cb_Messzykluszeit.Items.AddRange(New Object() {"4", "8", "16", "32", "64"})
        Me.cb_Messzykluszeit.Location = New System.Drawing.Point(114, 1)
        Me.cb_Messzykluszeit.Name = "cb_Messzykluszeit"
        Me.cb_Messzykluszeit.Size = New System.Drawing.Size(71, 21)
        Me.cb_Messzykluszeit.TabIndex = 115
        '
        'cb_Fensterbreite
        '
        Me.cb_Fensterbreite.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_Fensterbreite.FormattingEnabled = true
        Me.cb_Fensterbreite.Items.AddRange(New Object() {"2", "4", "8", "16", "32", "64", "128"})
        Me.cb_Fensterbreite.Location = New System.Drawing.Point(326, 1)
        Me.cb_Fensterbreite.Name = "cb_Fensterbreite"
        Me.cb_Fensterbreite.Size = New System.Drawing.Size(71, 21)
        Me.cb_Fensterbreite.TabIndex = 129
        '
        'nud_Under_Range
        '
        Me.nud_Under_Range.Location = New System.Drawing.Point(115, 28)
        Me.nud_Under_Range.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nud_Under_Range.Name = "nud_Under_Range"
        Me.nud_Under_Range.Size = New System.Drawing.Size(70, 20)
        Me.nud_Under_Range.TabIndex = 116
        '
        'lbl_Over_Range
        '
        Me.lbl_Over_Range.Location = New System.Drawing.Point(235, 84)
        Me.lbl_Over_Range.Margin = New System.Windows.Forms.Padding(3)
        Me.lbl_Over_Range.Name = "lbl_Over_Range"
        Me.lbl_Over_Range.Size = New System.Drawing.Size(86, 13)
        Me.lbl_Over_Range.TabIndex = 127
        Me.lbl_Over_Range.Text = "_Over Range"
        Me.lbl_Over_Range.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"),System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(6, 192)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(22, 22)
        Me.PictureBox1.TabIndex = 146
        Me.PictureBox1.TabStop = false
        '
        'lbl_Hinweis
        '
        Me.lbl_Hinweis.Location = New System.Drawing.Point(34, 188)
        Me.lbl_Hinweis.Margin = New System.Windows.Forms.Padding(3)
        Me.lbl_Hinweis.Name = "lbl_Hinweis"
        Me.lbl_Hinweis.Size = New System.Drawing.Size(388, 30)
        Me.lbl_Hinweis.TabIndex = 145
        Me.lbl_Hinweis.Text = "_Achtung! Einige der hier einstellbaren Parameter können bei falscher Benutzung di"& _ 
            "e ordnungsgemäße Funktion des Sensors beeinträchtigen!_"
        '
        'cb_Mode2Bit1
        '
        Me.cb_Mode2Bit1.AutoSize = true
        Me.cb_Mode2Bit1.Location = New System.Drawing.Point(378, 266)
        Me.cb_Mode2Bit1.Name = "cb_Mode2Bit1"
        Me.cb_Mode2Bit1.Size = New System.Drawing.Size(92, 17)
        Me.cb_Mode2Bit1.TabIndex = 143
        Me.cb_Mode2Bit1.Text = "_Mode 2 Bit 1"
        Me.cb_Mode2Bit1.UseVisualStyleBackColor = true
        Me.cb_Mode2Bit1.Visible = false
        '
        'cb_Mode2Bit7
        '
        Me.cb_Mode2Bit7.AutoSize = true
        Me.cb_Mode2Bit7.Location = New System.Drawing.Point(522, 402)
        Me.cb_Mode2Bit7.Name = "cb_Mode2Bit7"
        Me.cb_Mode2Bit7.Size = New System.Drawing.Size(92, 17)
        Me.cb_Mode2Bit7.TabIndex = 142
        Me.cb_Mode2Bit7.Text = "_Mode 2 Bit 7"
        Me.cb_Mode2Bit7.UseVisualStyleBackColor = true
        Me.cb_Mode2Bit7.Visible = false
        '
        'cb_Mode2Bit6
        '
        Me.cb_Mode2Bit6.AutoSize = true
        Me.cb_Mode2Bit6.Location = New System.Drawing.Point(487, 323)
        Me.cb_Mode2Bit6.Name = "cb_Mode2Bit6"
        Me.cb_Mode2Bit6.Size = New System.Drawing.Size(92, 17)
        Me.cb_Mode2Bit6.TabIndex = 141
        Me.cb_Mode2Bit6.Text = "_Mode 2 Bit 6"
        Me.cb_Mode2Bit6.UseVisualStyleBackColor = true
        Me.cb_Mode2Bit6.Visible = false
        '
        'cb_Mode2Bit5
        '
        Me.cb_Mode2Bit5.AutoSize = true
        Me.cb_Mode2Bit5.Enabled = false
        Me.cb_Mode2Bit5.Location = New System.Drawing.Point(487, 300)
        Me.cb_Mode2Bit5.Name = "cb_Mode2Bit5"
        Me.cb_Mode2Bit5.Size = New System.Drawing.Size(93, 17)
        Me.cb_Mode2Bit5.TabIndex = 140
        Me.cb_Mode2Bit5.Text = "_nicht benutzt"
        Me.cb_Mode2Bit5.UseVisualStyleBackColor = true
        Me.cb_Mode2Bit5.Visible = false
        '
        'cb_Mode2Bit4
        '
        Me.cb_Mode2Bit4.AutoSize = true
        Me.cb_Mode2Bit4.Location = New System.Drawing.Point(487, 277)
        Me.cb_Mode2Bit4.Name = "cb_Mode2Bit4"
        Me.cb_Mode2Bit4.Size = New System.Drawing.Size(92, 17)
        Me.cb_Mode2Bit4.TabIndex = 139
        Me.cb_Mode2Bit4.Text = "_Mode 2 Bit 4"
        Me.cb_Mode2Bit4.UseVisualStyleBackColor = true
        Me.cb_Mode2Bit4.Visible = false
        '
        'cb_Mode2Bit3
        '
        Me.cb_Mode2Bit3.AutoSize = true
        Me.cb_Mode2Bit3.Location = New System.Drawing.Point(487, 254)
        Me.cb_Mode2Bit3.Name = "cb_Mode2Bit3"
        Me.cb_Mode2Bit3.Size = New System.Drawing.Size(92, 17)
        Me.cb_Mode2Bit3.TabIndex = 138
        Me.cb_Mode2Bit3.Text = "_Mode 2 Bit 3"
        Me.cb_Mode2Bit3.UseVisualStyleBackColor = true
        Me.cb_Mode2Bit3.Visible = false
        '
        'lbl_Spezialregister
        '
        Me.lbl_Spezialregister.AutoSize = true
        Me.lbl_Spezialregister.Location = New System.Drawing.Point(168, 281)
        Me.lbl_Spezialregister.Margin = New System.Windows.Forms.Padding(3)
        Me.lbl_Spezialregister.Name = "lbl_Spezialregister"
        Me.lbl_Spezialregister.Size = New System.Drawing.Size(81, 13)
        Me.lbl_Spezialregister.TabIndex = 128
        Me.lbl_Spezialregister.Text = "_Spezialregister"
        Me.lbl_Spezialregister.Visible = false
        '
        'nud_Spezialregister
        '
        Me.nud_Spezialregister.Location = New System.Drawing.Point(266, 277)
        Me.nud_Spezialregister.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nud_Spezialregister.Name = "nud_Spezialregister"
        Me.nud_Spezialregister.Size = New System.Drawing.Size(70, 20)
        Me.nud_Spezialregister.TabIndex = 133
        Me.nud_Spezialregister.Visible = false
        '
        'tp_Direktfenster
        '
        Me.tp_Direktfenster.BackColor = System.Drawing.Color.Transparent
        Me.tp_Direktfenster.Controls.Add(Me.flp_Direktfenster_Kontexthilfe)
        Me.tp_Direktfenster.Controls.Add(Me.gb_Direktfenster_Eingabe)
        Me.tp_Direktfenster.Controls.Add(Me.gb_DirektfensterBefehleMitParameter)
        Me.tp_Direktfenster.Controls.Add(Me.gb_Direktfenster_Ausgabe)
        Me.tp_Direktfenster.Controls.Add(Me.gb_DirektfensterBefehleOhneParameter)
        Me.tp_Direktfenster.Location = New System.Drawing.Point(4, 22)
        Me.tp_Direktfenster.Name = "tp_Direktfenster"
        Me.tp_Direktfenster.Size = New System.Drawing.Size(634, 395)
        Me.tp_Direktfenster.TabIndex = 3
        Me.tp_Direktfenster.Text = "_Direktfenster_"
        Me.tp_Direktfenster.UseVisualStyleBackColor = true
        '
        'flp_Direktfenster_Kontexthilfe
        '
        Me.flp_Direktfenster_Kontexthilfe.BackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(225,Byte),Integer))
        Me.flp_Direktfenster_Kontexthilfe.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.flp_Direktfenster_Kontexthilfe.Controls.Add(Me.lbl_Direktfenster_Kontexthilfe)
        Me.flp_Direktfenster_Kontexthilfe.Controls.Add(Me.rtb_Direktfenster_Kontexthilfe)
        Me.flp_Direktfenster_Kontexthilfe.Location = New System.Drawing.Point(257, 183)
        Me.flp_Direktfenster_Kontexthilfe.Name = "flp_Direktfenster_Kontexthilfe"
        Me.flp_Direktfenster_Kontexthilfe.Size = New System.Drawing.Size(342, 198)
        Me.flp_Direktfenster_Kontexthilfe.TabIndex = 19
        Me.flp_Direktfenster_Kontexthilfe.Visible = false
        '
        'lbl_Direktfenster_Kontexthilfe
        '
        Me.lbl_Direktfenster_Kontexthilfe.BackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(225,Byte),Integer))
        Me.lbl_Direktfenster_Kontexthilfe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lbl_Direktfenster_Kontexthilfe.Location = New System.Drawing.Point(3, 0)
        Me.lbl_Direktfenster_Kontexthilfe.Name = "lbl_Direktfenster_Kontexthilfe"
        Me.lbl_Direktfenster_Kontexthilfe.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.lbl_Direktfenster_Kontexthilfe.Size = New System.Drawing.Size(196, 20)
        Me.lbl_Direktfenster_Kontexthilfe.TabIndex = 17
        Me.lbl_Direktfenster_Kontexthilfe.Text = "Kontexthilfe"
        '
        'rtb_Direktfenster_Kontexthilfe
        '
        Me.rtb_Direktfenster_Kontexthilfe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.rtb_Direktfenster_Kontexthilfe.BackColor = System.Drawing.SystemColors.Control
        Me.rtb_Direktfenster_Kontexthilfe.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtb_Direktfenster_Kontexthilfe.Cursor = System.Windows.Forms.Cursors.Default
        Me.rtb_Direktfenster_Kontexthilfe.Location = New System.Drawing.Point(3, 23)
        Me.rtb_Direktfenster_Kontexthilfe.Name = "rtb_Direktfenster_Kontexthilfe"
        Me.rtb_Direktfenster_Kontexthilfe.ReadOnly = true
        Me.rtb_Direktfenster_Kontexthilfe.Size = New System.Drawing.Size(334, 170)
        Me.rtb_Direktfenster_Kontexthilfe.TabIndex = 18
        Me.rtb_Direktfenster_Kontexthilfe.Text = ""
        '
        'gb_Direktfenster_Eingabe
        '
        Me.gb_Direktfenster_Eingabe.Controls.Add(Me.txt_Eingabe)
        Me.gb_Direktfenster_Eingabe.Location = New System.Drawing.Point(3, 3)
        Me.gb_Direktfenster_Eingabe.Name = "gb_Direktfenster_Eingabe"
        Me.gb_Direktfenster_Eingabe.Size = New System.Drawing.Size(248, 47)
        Me.gb_Direktfenster_Eingabe.TabIndex = 17
        Me.gb_Direktfenster_Eingabe.TabStop = false
        Me.gb_Direktfenster_Eingabe.Text = "_Eingabe_"
        '
        'txt_Eingabe
        '
        Me.txt_Eingabe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top  _
            Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.txt_Eingabe.Location = New System.Drawing.Point(6, 19)
        Me.txt_Eingabe.Name = "txt_Eingabe"
        Me.txt_Eingabe.Size = New System.Drawing.Size(236, 20)
        Me.txt_Eingabe.TabIndex = 16
        '
        'gb_DirektfensterBefehleMitParameter
        '
        Me.gb_DirektfensterBefehleMitParameter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top  _
            Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.gb_DirektfensterBefehleMitParameter.BackColor = System.Drawing.Color.White
        Me.gb_DirektfensterBefehleMitParameter.Controls.Add(Me.FlowLayoutPanel1)
        Me.gb_DirektfensterBefehleMitParameter.Location = New System.Drawing.Point(3, 163)
        Me.gb_DirektfensterBefehleMitParameter.Name = "gb_DirektfensterBefehleMitParameter"
        Me.gb_DirektfensterBefehleMitParameter.Size = New System.Drawing.Size(248, 224)
        Me.gb_DirektfensterBefehleMitParameter.TabIndex = 21
        Me.gb_DirektfensterBefehleMitParameter.TabStop = false
        Me.gb_DirektfensterBefehleMitParameter.Text = "_Befehle mit Parameter_"
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top  _
            Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel1.AutoScroll = true
        Me.FlowLayoutPanel1.Controls.Add(Me.lbl_Direktfenster_AdresseEinstellen)
        Me.FlowLayoutPanel1.Controls.Add(Me.lbl_Direktfenster_AdresseEinstellen_Befehlssyntax)
        Me.FlowLayoutPanel1.Controls.Add(Me.lbl_Direktfenster_AnalogausgangOffset)
        Me.FlowLayoutPanel1.Controls.Add(Me.lbl_Direktfenster_AnalogausgangOffset_Befehlssyntax)
        Me.FlowLayoutPanel1.Controls.Add(Me.lbl_Direktfenster_AnalogausgangSpanne)
        Me.FlowLayoutPanel1.Controls.Add(Me.lbl_Direktfenster_AnalogausgangSpanne_Befehlssyntax)
        Me.FlowLayoutPanel1.Controls.Add(Me.lbl_Direktfenster_Underrangeeinstellung)
        Me.FlowLayoutPanel1.Controls.Add(Me.lbl_Direktfenster_Underrangeeinstellung_Befehlssyntax)
        Me.FlowLayoutPanel1.Controls.Add(Me.lbl_Direktfenster_MessfrequenzEinstellen)
        Me.FlowLayoutPanel1.Controls.Add(Me.lbl_Direktfenster_MessfrequenzEinstellen_Befehlssyntax)
        Me.FlowLayoutPanel1.Controls.Add(Me.lbl_Direktfenster_Sendezeit)
        Me.FlowLayoutPanel1.Controls.Add(Me.lbl_Direktfenster_Sendezeit_Befehlssyntax)
        Me.FlowLayoutPanel1.Controls.Add(Me.lbl_Direktfenster_Einrastzähler)
        Me.FlowLayoutPanel1.Controls.Add(Me.lbl_Direktfenster_Einrastzähler_Befehlssyntax)
        Me.FlowLayoutPanel1.Controls.Add(Me.lbl_Direktfenster_Austastzähler)
        Me.FlowLayoutPanel1.Controls.Add(Me.lbl_Direktfenster_Austastzähler_Befehlssyntax)
        Me.FlowLayoutPanel1.Controls.Add(Me.lbl_Direktfenster_OverrangeAustastung)
        Me.FlowLayoutPanel1.Controls.Add(Me.lbl_Direktfenster_OverrangeAustastung_Befehlssyntax)
        Me.FlowLayoutPanel1.Controls.Add(Me.lbl_Direktfenster_SpezielleFunktion)
        Me.FlowLayoutPanel1.Controls.Add(Me.lbl_Direktfenster_SpezielleFunktion_Befehlssyntax)
        Me.FlowLayoutPanel1.Controls.Add(Me.lbl_Direktfenster_Steigungsabgleich)
        Me.FlowLayoutPanel1.Controls.Add(Me.lbl_Direktfenster_Steigungsabgleich_Befehlssyntax)
        Me.FlowLayoutPanel1.Controls.Add(Me.lbl_Direktfenster_Offsetabgleich)
        Me.FlowLayoutPanel1.Controls.Add(Me.lbl_Direktfenster_Offsetabgleich_Befehlssyntax)
        Me.FlowLayoutPanel1.Controls.Add(Me.lbl_Direktfenster_Holdbetrieb)
        Me.FlowLayoutPanel1.Controls.Add(Me.lbl_Direktfenster_Holdbetrieb_Befehlssyntax)
        Me.FlowLayoutPanel1.Controls.Add(Me.lbl_Direktfenster_Moderegister)
        Me.FlowLayoutPanel1.Controls.Add(Me.lbl_Direktfenster_Moderegister_Befehlssyntax)
        Me.FlowLayoutPanel1.Controls.Add(Me.lbl_Direktfenster_Mode1register)
        Me.FlowLayoutPanel1.Controls.Add(Me.lbl_Direktfenster_Mode1register_Befehlssyntax)
        Me.FlowLayoutPanel1.Controls.Add(Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt1Position)
        Me.FlowLayoutPanel1.Controls.Add(Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt1Position_Befehlssyntax)
        Me.FlowLayoutPanel1.Controls.Add(Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt2Position)
        Me.FlowLayoutPanel1.Controls.Add(Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt2Position_Befehlssyntax)
        Me.FlowLayoutPanel1.Controls.Add(Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt1Hysterese)
        Me.FlowLayoutPanel1.Controls.Add(Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt1Hysterese_Befehlssyntax)
        Me.FlowLayoutPanel1.Controls.Add(Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt2Hysterese)
        Me.FlowLayoutPanel1.Controls.Add(Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt2Hysterese_Befehlssyntax)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(6, 19)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(236, 199)
        Me.FlowLayoutPanel1.TabIndex = 19
        '
        'lbl_Direktfenster_AdresseEinstellen
        '
        Me.lbl_Direktfenster_AdresseEinstellen.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Direktfenster_AdresseEinstellen.Location = New System.Drawing.Point(0, 0)
        Me.lbl_Direktfenster_AdresseEinstellen.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Direktfenster_AdresseEinstellen.Name = "lbl_Direktfenster_AdresseEinstellen"
        Me.lbl_Direktfenster_AdresseEinstellen.Size = New System.Drawing.Size(159, 20)
        Me.lbl_Direktfenster_AdresseEinstellen.TabIndex = 0
        Me.lbl_Direktfenster_AdresseEinstellen.Tag = ""
        Me.lbl_Direktfenster_AdresseEinstellen.Text = "_Adresse einstellen_"
        '
        'lbl_Direktfenster_AdresseEinstellen_Befehlssyntax
        '
        Me.lbl_Direktfenster_AdresseEinstellen_Befehlssyntax.Location = New System.Drawing.Point(159, 0)
        Me.lbl_Direktfenster_AdresseEinstellen_Befehlssyntax.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Direktfenster_AdresseEinstellen_Befehlssyntax.Name = "lbl_Direktfenster_AdresseEinstellen_Befehlssyntax"
        Me.lbl_Direktfenster_AdresseEinstellen_Befehlssyntax.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.lbl_Direktfenster_AdresseEinstellen_Befehlssyntax.Size = New System.Drawing.Size(60, 20)
        Me.lbl_Direktfenster_AdresseEinstellen_Befehlssyntax.TabIndex = 1
        Me.lbl_Direktfenster_AdresseEinstellen_Befehlssyntax.Tag = ""
        Me.lbl_Direktfenster_AdresseEinstellen_Befehlssyntax.Text = "@#Ap"
        '
        'lbl_Direktfenster_AnalogausgangOffset
        '
        Me.lbl_Direktfenster_AnalogausgangOffset.Location = New System.Drawing.Point(0, 20)
        Me.lbl_Direktfenster_AnalogausgangOffset.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Direktfenster_AnalogausgangOffset.Name = "lbl_Direktfenster_AnalogausgangOffset"
        Me.lbl_Direktfenster_AnalogausgangOffset.Size = New System.Drawing.Size(159, 20)
        Me.lbl_Direktfenster_AnalogausgangOffset.TabIndex = 3
        Me.lbl_Direktfenster_AnalogausgangOffset.Tag = ""
        Me.lbl_Direktfenster_AnalogausgangOffset.Text = "_Analogausgang Offset_"
        '
        'lbl_Direktfenster_AnalogausgangOffset_Befehlssyntax
        '
        Me.lbl_Direktfenster_AnalogausgangOffset_Befehlssyntax.Location = New System.Drawing.Point(159, 20)
        Me.lbl_Direktfenster_AnalogausgangOffset_Befehlssyntax.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Direktfenster_AnalogausgangOffset_Befehlssyntax.Name = "lbl_Direktfenster_AnalogausgangOffset_Befehlssyntax"
        Me.lbl_Direktfenster_AnalogausgangOffset_Befehlssyntax.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.lbl_Direktfenster_AnalogausgangOffset_Befehlssyntax.Size = New System.Drawing.Size(60, 20)
        Me.lbl_Direktfenster_AnalogausgangOffset_Befehlssyntax.TabIndex = 7
        Me.lbl_Direktfenster_AnalogausgangOffset_Befehlssyntax.Tag = ""
        Me.lbl_Direktfenster_AnalogausgangOffset_Befehlssyntax.Text = "@#Op"
        '
        'lbl_Direktfenster_AnalogausgangSpanne
        '
        Me.lbl_Direktfenster_AnalogausgangSpanne.Location = New System.Drawing.Point(0, 40)
        Me.lbl_Direktfenster_AnalogausgangSpanne.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Direktfenster_AnalogausgangSpanne.Name = "lbl_Direktfenster_AnalogausgangSpanne"
        Me.lbl_Direktfenster_AnalogausgangSpanne.Size = New System.Drawing.Size(159, 20)
        Me.lbl_Direktfenster_AnalogausgangSpanne.TabIndex = 2
        Me.lbl_Direktfenster_AnalogausgangSpanne.Tag = ""
        Me.lbl_Direktfenster_AnalogausgangSpanne.Text = "_Analogausgang Spanne_"
        '
        'lbl_Direktfenster_AnalogausgangSpanne_Befehlssyntax
        '
        Me.lbl_Direktfenster_AnalogausgangSpanne_Befehlssyntax.Location = New System.Drawing.Point(159, 40)
        Me.lbl_Direktfenster_AnalogausgangSpanne_Befehlssyntax.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Direktfenster_AnalogausgangSpanne_Befehlssyntax.Name = "lbl_Direktfenster_AnalogausgangSpanne_Befehlssyntax"
        Me.lbl_Direktfenster_AnalogausgangSpanne_Befehlssyntax.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.lbl_Direktfenster_AnalogausgangSpanne_Befehlssyntax.Size = New System.Drawing.Size(60, 20)
        Me.lbl_Direktfenster_AnalogausgangSpanne_Befehlssyntax.TabIndex = 6
        Me.lbl_Direktfenster_AnalogausgangSpanne_Befehlssyntax.Tag = ""
        Me.lbl_Direktfenster_AnalogausgangSpanne_Befehlssyntax.Text = "@#Sp"
        '
        'lbl_Direktfenster_Underrangeeinstellung
        '
        Me.lbl_Direktfenster_Underrangeeinstellung.Location = New System.Drawing.Point(0, 60)
        Me.lbl_Direktfenster_Underrangeeinstellung.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Direktfenster_Underrangeeinstellung.Name = "lbl_Direktfenster_Underrangeeinstellung"
        Me.lbl_Direktfenster_Underrangeeinstellung.Size = New System.Drawing.Size(159, 20)
        Me.lbl_Direktfenster_Underrangeeinstellung.TabIndex = 4
        Me.lbl_Direktfenster_Underrangeeinstellung.Tag = ""
        Me.lbl_Direktfenster_Underrangeeinstellung.Text = "_Unterrange-Einstellung_"
        '
        'lbl_Direktfenster_Underrangeeinstellung_Befehlssyntax
        '
        Me.lbl_Direktfenster_Underrangeeinstellung_Befehlssyntax.Location = New System.Drawing.Point(159, 60)
        Me.lbl_Direktfenster_Underrangeeinstellung_Befehlssyntax.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Direktfenster_Underrangeeinstellung_Befehlssyntax.Name = "lbl_Direktfenster_Underrangeeinstellung_Befehlssyntax"
        Me.lbl_Direktfenster_Underrangeeinstellung_Befehlssyntax.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.lbl_Direktfenster_Underrangeeinstellung_Befehlssyntax.Size = New System.Drawing.Size(60, 20)
        Me.lbl_Direktfenster_Underrangeeinstellung_Befehlssyntax.TabIndex = 8
        Me.lbl_Direktfenster_Underrangeeinstellung_Befehlssyntax.Tag = ""
        Me.lbl_Direktfenster_Underrangeeinstellung_Befehlssyntax.Text = "@#Up"
        '
        'lbl_Direktfenster_MessfrequenzEinstellen
        '
        Me.lbl_Direktfenster_MessfrequenzEinstellen.Location = New System.Drawing.Point(0, 80)
        Me.lbl_Direktfenster_MessfrequenzEinstellen.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Direktfenster_MessfrequenzEinstellen.Name = "lbl_Direktfenster_MessfrequenzEinstellen"
        Me.lbl_Direktfenster_MessfrequenzEinstellen.Size = New System.Drawing.Size(159, 20)
        Me.lbl_Direktfenster_MessfrequenzEinstellen.TabIndex = 5
        Me.lbl_Direktfenster_MessfrequenzEinstellen.Tag = ""
        Me.lbl_Direktfenster_MessfrequenzEinstellen.Text = "_Messfrequenz einstellen_"
        '
        'lbl_Direktfenster_MessfrequenzEinstellen_Befehlssyntax
        '
        Me.lbl_Direktfenster_MessfrequenzEinstellen_Befehlssyntax.Location = New System.Drawing.Point(159, 80)
        Me.lbl_Direktfenster_MessfrequenzEinstellen_Befehlssyntax.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Direktfenster_MessfrequenzEinstellen_Befehlssyntax.Name = "lbl_Direktfenster_MessfrequenzEinstellen_Befehlssyntax"
        Me.lbl_Direktfenster_MessfrequenzEinstellen_Befehlssyntax.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.lbl_Direktfenster_MessfrequenzEinstellen_Befehlssyntax.Size = New System.Drawing.Size(60, 20)
        Me.lbl_Direktfenster_MessfrequenzEinstellen_Befehlssyntax.TabIndex = 9
        Me.lbl_Direktfenster_MessfrequenzEinstellen_Befehlssyntax.Tag = ""
        Me.lbl_Direktfenster_MessfrequenzEinstellen_Befehlssyntax.Text = "@#Cp"
        '
        'lbl_Direktfenster_Sendezeit
        '
        Me.lbl_Direktfenster_Sendezeit.Location = New System.Drawing.Point(0, 100)
        Me.lbl_Direktfenster_Sendezeit.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Direktfenster_Sendezeit.Name = "lbl_Direktfenster_Sendezeit"
        Me.lbl_Direktfenster_Sendezeit.Size = New System.Drawing.Size(159, 20)
        Me.lbl_Direktfenster_Sendezeit.TabIndex = 10
        Me.lbl_Direktfenster_Sendezeit.Tag = ""
        Me.lbl_Direktfenster_Sendezeit.Text = "_Sendezeit_"
        '
        'lbl_Direktfenster_Sendezeit_Befehlssyntax
        '
        Me.lbl_Direktfenster_Sendezeit_Befehlssyntax.Location = New System.Drawing.Point(159, 100)
        Me.lbl_Direktfenster_Sendezeit_Befehlssyntax.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Direktfenster_Sendezeit_Befehlssyntax.Name = "lbl_Direktfenster_Sendezeit_Befehlssyntax"
        Me.lbl_Direktfenster_Sendezeit_Befehlssyntax.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.lbl_Direktfenster_Sendezeit_Befehlssyntax.Size = New System.Drawing.Size(60, 20)
        Me.lbl_Direktfenster_Sendezeit_Befehlssyntax.TabIndex = 14
        Me.lbl_Direktfenster_Sendezeit_Befehlssyntax.Tag = ""
        Me.lbl_Direktfenster_Sendezeit_Befehlssyntax.Text = "@#Lp"
        '
        'lbl_Direktfenster_Einrastzähler
        '
        Me.lbl_Direktfenster_Einrastzähler.Location = New System.Drawing.Point(0, 120)
        Me.lbl_Direktfenster_Einrastzähler.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Direktfenster_Einrastzähler.Name = "lbl_Direktfenster_Einrastzähler"
        Me.lbl_Direktfenster_Einrastzähler.Size = New System.Drawing.Size(159, 20)
        Me.lbl_Direktfenster_Einrastzähler.TabIndex = 11
        Me.lbl_Direktfenster_Einrastzähler.Tag = ""
        Me.lbl_Direktfenster_Einrastzähler.Text = "_Einrastzähler_"
        '
        'lbl_Direktfenster_Einrastzähler_Befehlssyntax
        '
        Me.lbl_Direktfenster_Einrastzähler_Befehlssyntax.Location = New System.Drawing.Point(159, 120)
        Me.lbl_Direktfenster_Einrastzähler_Befehlssyntax.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Direktfenster_Einrastzähler_Befehlssyntax.Name = "lbl_Direktfenster_Einrastzähler_Befehlssyntax"
        Me.lbl_Direktfenster_Einrastzähler_Befehlssyntax.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.lbl_Direktfenster_Einrastzähler_Befehlssyntax.Size = New System.Drawing.Size(60, 20)
        Me.lbl_Direktfenster_Einrastzähler_Befehlssyntax.TabIndex = 15
        Me.lbl_Direktfenster_Einrastzähler_Befehlssyntax.Tag = ""
        Me.lbl_Direktfenster_Einrastzähler_Befehlssyntax.Text = "@#Ep"
        '
        'lbl_Direktfenster_Austastzähler
        '
        Me.lbl_Direktfenster_Austastzähler.Location = New System.Drawing.Point(0, 140)
        Me.lbl_Direktfenster_Austastzähler.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Direktfenster_Austastzähler.Name = "lbl_Direktfenster_Austastzähler"
        Me.lbl_Direktfenster_Austastzähler.Size = New System.Drawing.Size(159, 20)
        Me.lbl_Direktfenster_Austastzähler.TabIndex = 12
        Me.lbl_Direktfenster_Austastzähler.Tag = ""
        Me.lbl_Direktfenster_Austastzähler.Text = "_Austastzähler_"
        '
        'lbl_Direktfenster_Austastzähler_Befehlssyntax
        '
        Me.lbl_Direktfenster_Austastzähler_Befehlssyntax.Location = New System.Drawing.Point(159, 140)
        Me.lbl_Direktfenster_Austastzähler_Befehlssyntax.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Direktfenster_Austastzähler_Befehlssyntax.Name = "lbl_Direktfenster_Austastzähler_Befehlssyntax"
        Me.lbl_Direktfenster_Austastzähler_Befehlssyntax.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.lbl_Direktfenster_Austastzähler_Befehlssyntax.Size = New System.Drawing.Size(60, 20)
        Me.lbl_Direktfenster_Austastzähler_Befehlssyntax.TabIndex = 16
        Me.lbl_Direktfenster_Austastzähler_Befehlssyntax.Tag = ""
        Me.lbl_Direktfenster_Austastzähler_Befehlssyntax.Text = "@#Tp"
        '
        'lbl_Direktfenster_OverrangeAustastung
        '
        Me.lbl_Direktfenster_OverrangeAustastung.Location = New System.Drawing.Point(0, 160)
        Me.lbl_Direktfenster_OverrangeAustastung.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Direktfenster_OverrangeAustastung.Name = "lbl_Direktfenster_OverrangeAustastung"
        Me.lbl_Direktfenster_OverrangeAustastung.Size = New System.Drawing.Size(159, 20)
        Me.lbl_Direktfenster_OverrangeAustastung.TabIndex = 13
        Me.lbl_Direktfenster_OverrangeAustastung.Tag = ""
        Me.lbl_Direktfenster_OverrangeAustastung.Text = "_Overrange-Austastung_"
        '
        'lbl_Direktfenster_OverrangeAustastung_Befehlssyntax
        '
        Me.lbl_Direktfenster_OverrangeAustastung_Befehlssyntax.Location = New System.Drawing.Point(159, 160)
        Me.lbl_Direktfenster_OverrangeAustastung_Befehlssyntax.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Direktfenster_OverrangeAustastung_Befehlssyntax.Name = "lbl_Direktfenster_OverrangeAustastung_Befehlssyntax"
        Me.lbl_Direktfenster_OverrangeAustastung_Befehlssyntax.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.lbl_Direktfenster_OverrangeAustastung_Befehlssyntax.Size = New System.Drawing.Size(60, 20)
        Me.lbl_Direktfenster_OverrangeAustastung_Befehlssyntax.TabIndex = 17
        Me.lbl_Direktfenster_OverrangeAustastung_Befehlssyntax.Tag = ""
        Me.lbl_Direktfenster_OverrangeAustastung_Befehlssyntax.Text = "@#Rp"
        '
        'lbl_Direktfenster_SpezielleFunktion
        '
        Me.lbl_Direktfenster_SpezielleFunktion.Location = New System.Drawing.Point(0, 180)
        Me.lbl_Direktfenster_SpezielleFunktion.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Direktfenster_SpezielleFunktion.Name = "lbl_Direktfenster_SpezielleFunktion"
        Me.lbl_Direktfenster_SpezielleFunktion.Size = New System.Drawing.Size(159, 20)
        Me.lbl_Direktfenster_SpezielleFunktion.TabIndex = 18
        Me.lbl_Direktfenster_SpezielleFunktion.Tag = ""
        Me.lbl_Direktfenster_SpezielleFunktion.Text = "_Spezielle Funktion_"
        Me.lbl_Direktfenster_SpezielleFunktion.Visible = false
        '
        'lbl_Direktfenster_SpezielleFunktion_Befehlssyntax
        '
        Me.lbl_Direktfenster_SpezielleFunktion_Befehlssyntax.Location = New System.Drawing.Point(159, 180)
        Me.lbl_Direktfenster_SpezielleFunktion_Befehlssyntax.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Direktfenster_SpezielleFunktion_Befehlssyntax.Name = "lbl_Direktfenster_SpezielleFunktion_Befehlssyntax"
        Me.lbl_Direktfenster_SpezielleFunktion_Befehlssyntax.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.lbl_Direktfenster_SpezielleFunktion_Befehlssyntax.Size = New System.Drawing.Size(60, 20)
        Me.lbl_Direktfenster_SpezielleFunktion_Befehlssyntax.TabIndex = 20
        Me.lbl_Direktfenster_SpezielleFunktion_Befehlssyntax.Tag = ""
        Me.lbl_Direktfenster_SpezielleFunktion_Befehlssyntax.Text = "@#Fp"
        Me.lbl_Direktfenster_SpezielleFunktion_Befehlssyntax.Visible = false
        '
        'lbl_Direktfenster_Steigungsabgleich
        '
        Me.lbl_Direktfenster_Steigungsabgleich.Location = New System.Drawing.Point(0, 200)
        Me.lbl_Direktfenster_Steigungsabgleich.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Direktfenster_Steigungsabgleich.Name = "lbl_Direktfenster_Steigungsabgleich"
        Me.lbl_Direktfenster_Steigungsabgleich.Size = New System.Drawing.Size(159, 20)
        Me.lbl_Direktfenster_Steigungsabgleich.TabIndex = 19
        Me.lbl_Direktfenster_Steigungsabgleich.Tag = ""
        Me.lbl_Direktfenster_Steigungsabgleich.Text = "_Steigungsabgleich_"
        '
        'lbl_Direktfenster_Steigungsabgleich_Befehlssyntax
        '
        Me.lbl_Direktfenster_Steigungsabgleich_Befehlssyntax.Location = New System.Drawing.Point(159, 200)
        Me.lbl_Direktfenster_Steigungsabgleich_Befehlssyntax.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Direktfenster_Steigungsabgleich_Befehlssyntax.Name = "lbl_Direktfenster_Steigungsabgleich_Befehlssyntax"
        Me.lbl_Direktfenster_Steigungsabgleich_Befehlssyntax.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.lbl_Direktfenster_Steigungsabgleich_Befehlssyntax.Size = New System.Drawing.Size(60, 20)
        Me.lbl_Direktfenster_Steigungsabgleich_Befehlssyntax.TabIndex = 21
        Me.lbl_Direktfenster_Steigungsabgleich_Befehlssyntax.Tag = ""
        Me.lbl_Direktfenster_Steigungsabgleich_Befehlssyntax.Text = "@#Yp"
        '
        'lbl_Direktfenster_Offsetabgleich
        '
        Me.lbl_Direktfenster_Offsetabgleich.Location = New System.Drawing.Point(0, 220)
        Me.lbl_Direktfenster_Offsetabgleich.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Direktfenster_Offsetabgleich.Name = "lbl_Direktfenster_Offsetabgleich"
        Me.lbl_Direktfenster_Offsetabgleich.Size = New System.Drawing.Size(159, 20)
        Me.lbl_Direktfenster_Offsetabgleich.TabIndex = 22
        Me.lbl_Direktfenster_Offsetabgleich.Tag = ""
        Me.lbl_Direktfenster_Offsetabgleich.Text = "_Offsetabgleich_"
        '
        'lbl_Direktfenster_Offsetabgleich_Befehlssyntax
        '
        Me.lbl_Direktfenster_Offsetabgleich_Befehlssyntax.Location = New System.Drawing.Point(159, 220)
        Me.lbl_Direktfenster_Offsetabgleich_Befehlssyntax.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Direktfenster_Offsetabgleich_Befehlssyntax.Name = "lbl_Direktfenster_Offsetabgleich_Befehlssyntax"
        Me.lbl_Direktfenster_Offsetabgleich_Befehlssyntax.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.lbl_Direktfenster_Offsetabgleich_Befehlssyntax.Size = New System.Drawing.Size(60, 20)
        Me.lbl_Direktfenster_Offsetabgleich_Befehlssyntax.TabIndex = 23
        Me.lbl_Direktfenster_Offsetabgleich_Befehlssyntax.Tag = ""
        Me.lbl_Direktfenster_Offsetabgleich_Befehlssyntax.Text = "@#Xp"
        '
        'lbl_Direktfenster_Holdbetrieb
        '
        Me.lbl_Direktfenster_Holdbetrieb.Location = New System.Drawing.Point(0, 240)
        Me.lbl_Direktfenster_Holdbetrieb.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Direktfenster_Holdbetrieb.Name = "lbl_Direktfenster_Holdbetrieb"
        Me.lbl_Direktfenster_Holdbetrieb.Size = New System.Drawing.Size(159, 20)
        Me.lbl_Direktfenster_Holdbetrieb.TabIndex = 24
        Me.lbl_Direktfenster_Holdbetrieb.Tag = ""
        Me.lbl_Direktfenster_Holdbetrieb.Text = "_Holdbetrieb_"
        '
        'lbl_Direktfenster_Holdbetrieb_Befehlssyntax
        '
        Me.lbl_Direktfenster_Holdbetrieb_Befehlssyntax.Location = New System.Drawing.Point(159, 240)
        Me.lbl_Direktfenster_Holdbetrieb_Befehlssyntax.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Direktfenster_Holdbetrieb_Befehlssyntax.Name = "lbl_Direktfenster_Holdbetrieb_Befehlssyntax"
        Me.lbl_Direktfenster_Holdbetrieb_Befehlssyntax.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.lbl_Direktfenster_Holdbetrieb_Befehlssyntax.Size = New System.Drawing.Size(60, 20)
        Me.lbl_Direktfenster_Holdbetrieb_Befehlssyntax.TabIndex = 25
        Me.lbl_Direktfenster_Holdbetrieb_Befehlssyntax.Tag = ""
        Me.lbl_Direktfenster_Holdbetrieb_Befehlssyntax.Text = "@#!p"
        '
        'lbl_Direktfenster_Moderegister
        '
        Me.lbl_Direktfenster_Moderegister.Location = New System.Drawing.Point(0, 260)
        Me.lbl_Direktfenster_Moderegister.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Direktfenster_Moderegister.Name = "lbl_Direktfenster_Moderegister"
        Me.lbl_Direktfenster_Moderegister.Size = New System.Drawing.Size(159, 20)
        Me.lbl_Direktfenster_Moderegister.TabIndex = 26
        Me.lbl_Direktfenster_Moderegister.Tag = ""
        Me.lbl_Direktfenster_Moderegister.Text = "_Mode-Register_"
        '
        'lbl_Direktfenster_Moderegister_Befehlssyntax
        '
        Me.lbl_Direktfenster_Moderegister_Befehlssyntax.Location = New System.Drawing.Point(159, 260)
        Me.lbl_Direktfenster_Moderegister_Befehlssyntax.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Direktfenster_Moderegister_Befehlssyntax.Name = "lbl_Direktfenster_Moderegister_Befehlssyntax"
        Me.lbl_Direktfenster_Moderegister_Befehlssyntax.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.lbl_Direktfenster_Moderegister_Befehlssyntax.Size = New System.Drawing.Size(60, 20)
        Me.lbl_Direktfenster_Moderegister_Befehlssyntax.TabIndex = 27
        Me.lbl_Direktfenster_Moderegister_Befehlssyntax.Tag = ""
        Me.lbl_Direktfenster_Moderegister_Befehlssyntax.Text = "@#Mp"
        '
        'lbl_Direktfenster_Mode1register
        '
        Me.lbl_Direktfenster_Mode1register.Location = New System.Drawing.Point(0, 280)
        Me.lbl_Direktfenster_Mode1register.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Direktfenster_Mode1register.Name = "lbl_Direktfenster_Mode1register"
        Me.lbl_Direktfenster_Mode1register.Size = New System.Drawing.Size(159, 20)
        Me.lbl_Direktfenster_Mode1register.TabIndex = 28
        Me.lbl_Direktfenster_Mode1register.Tag = ""
        Me.lbl_Direktfenster_Mode1register.Text = "_Mode1-Register_"
        '
        'lbl_Direktfenster_Mode1register_Befehlssyntax
        '
        Me.lbl_Direktfenster_Mode1register_Befehlssyntax.Location = New System.Drawing.Point(159, 280)
        Me.lbl_Direktfenster_Mode1register_Befehlssyntax.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Direktfenster_Mode1register_Befehlssyntax.Name = "lbl_Direktfenster_Mode1register_Befehlssyntax"
        Me.lbl_Direktfenster_Mode1register_Befehlssyntax.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.lbl_Direktfenster_Mode1register_Befehlssyntax.Size = New System.Drawing.Size(60, 20)
        Me.lbl_Direktfenster_Mode1register_Befehlssyntax.TabIndex = 29
        Me.lbl_Direktfenster_Mode1register_Befehlssyntax.Tag = ""
        Me.lbl_Direktfenster_Mode1register_Befehlssyntax.Text = "@#Np"
        '
        'lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt1Position
        '
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt1Position.Location = New System.Drawing.Point(0, 300)
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt1Position.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt1Position.Name = "lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt1Position"
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt1Position.Size = New System.Drawing.Size(159, 20)
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt1Position.TabIndex = 30
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt1Position.Tag = ""
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt1Position.Text = "_Schaltpunkt 1 Position_"
        '
        'lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt1Position_Befehlssyntax
        '
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt1Position_Befehlssyntax.Location = New System.Drawing.Point(159, 300)
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt1Position_Befehlssyntax.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt1Position_Befehlssyntax.Name = "lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt1Position_Befehlssyntax"
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt1Position_Befehlssyntax.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt1Position_Befehlssyntax.Size = New System.Drawing.Size(60, 20)
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt1Position_Befehlssyntax.TabIndex = 31
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt1Position_Befehlssyntax.Tag = ""
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt1Position_Befehlssyntax.Text = "@#1p"
        '
        'lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt2Position
        '
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt2Position.Location = New System.Drawing.Point(0, 320)
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt2Position.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt2Position.Name = "lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt2Position"
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt2Position.Size = New System.Drawing.Size(159, 20)
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt2Position.TabIndex = 32
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt2Position.Tag = ""
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt2Position.Text = "_Schaltpunkt 2 Position_"
        '
        'lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt2Position_Befehlssyntax
        '
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt2Position_Befehlssyntax.Location = New System.Drawing.Point(159, 320)
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt2Position_Befehlssyntax.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt2Position_Befehlssyntax.Name = "lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt2Position_Befehlssyntax"
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt2Position_Befehlssyntax.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt2Position_Befehlssyntax.Size = New System.Drawing.Size(60, 20)
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt2Position_Befehlssyntax.TabIndex = 33
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt2Position_Befehlssyntax.Tag = ""
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt2Position_Befehlssyntax.Text = "@#2p"
        '
        'lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt1Hysterese
        '
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt1Hysterese.Location = New System.Drawing.Point(0, 340)
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt1Hysterese.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt1Hysterese.Name = "lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt1Hysterese"
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt1Hysterese.Size = New System.Drawing.Size(159, 20)
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt1Hysterese.TabIndex = 34
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt1Hysterese.Tag = ""
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt1Hysterese.Text = "_Schaltpunkt 1 Hysterese_"
        '
        'lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt1Hysterese_Befehlssyntax
        '
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt1Hysterese_Befehlssyntax.Location = New System.Drawing.Point(159, 340)
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt1Hysterese_Befehlssyntax.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt1Hysterese_Befehlssyntax.Name = "lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt1Hysterese_Befehlssyntax"
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt1Hysterese_Befehlssyntax.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt1Hysterese_Befehlssyntax.Size = New System.Drawing.Size(60, 20)
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt1Hysterese_Befehlssyntax.TabIndex = 35
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt1Hysterese_Befehlssyntax.Tag = ""
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt1Hysterese_Befehlssyntax.Text = "@#Hp"
        '
        'lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt2Hysterese
        '
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt2Hysterese.Location = New System.Drawing.Point(0, 360)
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt2Hysterese.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt2Hysterese.Name = "lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt2Hysterese"
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt2Hysterese.Size = New System.Drawing.Size(159, 20)
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt2Hysterese.TabIndex = 36
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt2Hysterese.Tag = ""
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt2Hysterese.Text = "_Schaltpunkt 2 Hysterese_"
        '
        'lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt2Hysterese_Befehlssyntax
        '
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt2Hysterese_Befehlssyntax.Location = New System.Drawing.Point(159, 360)
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt2Hysterese_Befehlssyntax.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt2Hysterese_Befehlssyntax.Name = "lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt2Hysterese_Befehlssyntax"
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt2Hysterese_Befehlssyntax.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt2Hysterese_Befehlssyntax.Size = New System.Drawing.Size(60, 20)
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt2Hysterese_Befehlssyntax.TabIndex = 37
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt2Hysterese_Befehlssyntax.Tag = ""
        Me.lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt2Hysterese_Befehlssyntax.Text = "@#Gp"
        '
        'gb_Direktfenster_Ausgabe
        '
        Me.gb_Direktfenster_Ausgabe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.gb_Direktfenster_Ausgabe.Controls.Add(Me.txt_Direktfenster_Ausgabe)
        Me.gb_Direktfenster_Ausgabe.Location = New System.Drawing.Point(257, 3)
        Me.gb_Direktfenster_Ausgabe.Name = "gb_Direktfenster_Ausgabe"
        Me.gb_Direktfenster_Ausgabe.Size = New System.Drawing.Size(368, 384)
        Me.gb_Direktfenster_Ausgabe.TabIndex = 18
        Me.gb_Direktfenster_Ausgabe.TabStop = false
        Me.gb_Direktfenster_Ausgabe.Text = "_Ausgabe_"
        '
        'txt_Direktfenster_Ausgabe
        '
        Me.txt_Direktfenster_Ausgabe.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top  _
            Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.txt_Direktfenster_Ausgabe.Location = New System.Drawing.Point(6, 19)
        Me.txt_Direktfenster_Ausgabe.Multiline = true
        Me.txt_Direktfenster_Ausgabe.Name = "txt_Direktfenster_Ausgabe"
        Me.txt_Direktfenster_Ausgabe.ReadOnly = true
        Me.txt_Direktfenster_Ausgabe.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_Direktfenster_Ausgabe.Size = New System.Drawing.Size(356, 359)
        Me.txt_Direktfenster_Ausgabe.TabIndex = 16
        '
        'gb_DirektfensterBefehleOhneParameter
        '
        Me.gb_DirektfensterBefehleOhneParameter.Controls.Add(Me.ts_Direktfenster_BefehleOhneParameter)
        Me.gb_DirektfensterBefehleOhneParameter.Controls.Add(Me.FlowLayoutPanel2)
        Me.gb_DirektfensterBefehleOhneParameter.Location = New System.Drawing.Point(3, 56)
        Me.gb_DirektfensterBefehleOhneParameter.Name = "gb_DirektfensterBefehleOhneParameter"
        Me.gb_DirektfensterBefehleOhneParameter.Size = New System.Drawing.Size(248, 101)
        Me.gb_DirektfensterBefehleOhneParameter.TabIndex = 20
        Me.gb_DirektfensterBefehleOhneParameter.TabStop = false
        Me.gb_DirektfensterBefehleOhneParameter.Text = "_Befehle ohne Parameter_"
        '
        'ts_Direktfenster_BefehleOhneParameter
        '
        Me.ts_Direktfenster_BefehleOhneParameter.AutoSize = false
        Me.ts_Direktfenster_BefehleOhneParameter.BackColor = System.Drawing.Color.White
        Me.ts_Direktfenster_BefehleOhneParameter.Dock = System.Windows.Forms.DockStyle.None
        Me.ts_Direktfenster_BefehleOhneParameter.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ts_Direktfenster_BefehleOhneParameter.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsb_Direktfenster_Konfiguration_ausgeben, Me.tsb_Direktfenster_Versionsnummer, Me.tsb_Direktfenster_Schrankenfunktion, Me.tsb_Direktfenster_TemperaturregisterAusgeben, Me.tsb_Direktfenster_SpeichernDerEinstellung})
        Me.ts_Direktfenster_BefehleOhneParameter.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.ts_Direktfenster_BefehleOhneParameter.Location = New System.Drawing.Point(6, 16)
        Me.ts_Direktfenster_BefehleOhneParameter.Name = "ts_Direktfenster_BefehleOhneParameter"
        Me.ts_Direktfenster_BefehleOhneParameter.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ts_Direktfenster_BefehleOhneParameter.Size = New System.Drawing.Size(162, 86)
        Me.ts_Direktfenster_BefehleOhneParameter.TabIndex = 18
        '
        'tsb_Direktfenster_Konfiguration_ausgeben
        '
        Me.tsb_Direktfenster_Konfiguration_ausgeben.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsb_Direktfenster_Konfiguration_ausgeben.Image = CType(resources.GetObject("tsb_Direktfenster_Konfiguration_ausgeben.Image"),System.Drawing.Image)
        Me.tsb_Direktfenster_Konfiguration_ausgeben.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsb_Direktfenster_Konfiguration_ausgeben.Name = "tsb_Direktfenster_Konfiguration_ausgeben"
        Me.tsb_Direktfenster_Konfiguration_ausgeben.Size = New System.Drawing.Size(160, 17)
        Me.tsb_Direktfenster_Konfiguration_ausgeben.Text = "_Konfiguration ausgeben_"
        Me.tsb_Direktfenster_Konfiguration_ausgeben.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsb_Direktfenster_Versionsnummer
        '
        Me.tsb_Direktfenster_Versionsnummer.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsb_Direktfenster_Versionsnummer.Image = CType(resources.GetObject("tsb_Direktfenster_Versionsnummer.Image"),System.Drawing.Image)
        Me.tsb_Direktfenster_Versionsnummer.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsb_Direktfenster_Versionsnummer.Name = "tsb_Direktfenster_Versionsnummer"
        Me.tsb_Direktfenster_Versionsnummer.Size = New System.Drawing.Size(160, 17)
        Me.tsb_Direktfenster_Versionsnummer.Text = "_Versionsnummer_"
        Me.tsb_Direktfenster_Versionsnummer.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsb_Direktfenster_Schrankenfunktion
        '
        Me.tsb_Direktfenster_Schrankenfunktion.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsb_Direktfenster_Schrankenfunktion.Image = CType(resources.GetObject("tsb_Direktfenster_Schrankenfunktion.Image"),System.Drawing.Image)
        Me.tsb_Direktfenster_Schrankenfunktion.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsb_Direktfenster_Schrankenfunktion.Name = "tsb_Direktfenster_Schrankenfunktion"
        Me.tsb_Direktfenster_Schrankenfunktion.Size = New System.Drawing.Size(160, 17)
        Me.tsb_Direktfenster_Schrankenfunktion.Text = "_Schrankenfunktion_"
        Me.tsb_Direktfenster_Schrankenfunktion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsb_Direktfenster_Schrankenfunktion.Visible = false
        '
        'tsb_Direktfenster_TemperaturregisterAusgeben
        '
        Me.tsb_Direktfenster_TemperaturregisterAusgeben.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsb_Direktfenster_TemperaturregisterAusgeben.Image = CType(resources.GetObject("tsb_Direktfenster_TemperaturregisterAusgeben.Image"),System.Drawing.Image)
        Me.tsb_Direktfenster_TemperaturregisterAusgeben.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsb_Direktfenster_TemperaturregisterAusgeben.Name = "tsb_Direktfenster_TemperaturregisterAusgeben"
        Me.tsb_Direktfenster_TemperaturregisterAusgeben.Size = New System.Drawing.Size(160, 17)
        Me.tsb_Direktfenster_TemperaturregisterAusgeben.Text = "_Temperaturregister ausgeben_"
        Me.tsb_Direktfenster_TemperaturregisterAusgeben.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsb_Direktfenster_SpeichernDerEinstellung
        '
        Me.tsb_Direktfenster_SpeichernDerEinstellung.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsb_Direktfenster_SpeichernDerEinstellung.Image = CType(resources.GetObject("tsb_Direktfenster_SpeichernDerEinstellung.Image"),System.Drawing.Image)
        Me.tsb_Direktfenster_SpeichernDerEinstellung.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsb_Direktfenster_SpeichernDerEinstellung.Name = "tsb_Direktfenster_SpeichernDerEinstellung"
        Me.tsb_Direktfenster_SpeichernDerEinstellung.Size = New System.Drawing.Size(160, 17)
        Me.tsb_Direktfenster_SpeichernDerEinstellung.Text = "_Speichern der Einstellung_"
        Me.tsb_Direktfenster_SpeichernDerEinstellung.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.BackColor = System.Drawing.Color.White
        Me.FlowLayoutPanel2.Controls.Add(Me.lbl_Direktfenster_Konfiguration_ausgeben_Befehlssyntax)
        Me.FlowLayoutPanel2.Controls.Add(Me.lbl_Direktfenster_Versionsnummer_Befehlssyntax)
        Me.FlowLayoutPanel2.Controls.Add(Me.lbl_Direktfenster_TemperaturregisterAusgeben_Befehlssyntax)
        Me.FlowLayoutPanel2.Controls.Add(Me.lbl_Direktfenster_SpeichernDerEinstellung_Befehlssyntax)
        Me.FlowLayoutPanel2.Controls.Add(Me.lbl_Direktfenster_Schrankenfunktion_Befehlssyntax)
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(168, 16)
        Me.FlowLayoutPanel2.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(79, 81)
        Me.FlowLayoutPanel2.TabIndex = 18
        '
        'lbl_Direktfenster_Konfiguration_ausgeben_Befehlssyntax
        '
        Me.lbl_Direktfenster_Konfiguration_ausgeben_Befehlssyntax.Location = New System.Drawing.Point(3, 4)
        Me.lbl_Direktfenster_Konfiguration_ausgeben_Befehlssyntax.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lbl_Direktfenster_Konfiguration_ausgeben_Befehlssyntax.Name = "lbl_Direktfenster_Konfiguration_ausgeben_Befehlssyntax"
        Me.lbl_Direktfenster_Konfiguration_ausgeben_Befehlssyntax.Padding = New System.Windows.Forms.Padding(4, 0, 0, 0)
        Me.lbl_Direktfenster_Konfiguration_ausgeben_Befehlssyntax.Size = New System.Drawing.Size(48, 20)
        Me.lbl_Direktfenster_Konfiguration_ausgeben_Befehlssyntax.TabIndex = 10
        Me.lbl_Direktfenster_Konfiguration_ausgeben_Befehlssyntax.Text = "@#D"
        '
        'lbl_Direktfenster_Versionsnummer_Befehlssyntax
        '
        Me.lbl_Direktfenster_Versionsnummer_Befehlssyntax.Location = New System.Drawing.Point(3, 24)
        Me.lbl_Direktfenster_Versionsnummer_Befehlssyntax.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lbl_Direktfenster_Versionsnummer_Befehlssyntax.Name = "lbl_Direktfenster_Versionsnummer_Befehlssyntax"
        Me.lbl_Direktfenster_Versionsnummer_Befehlssyntax.Padding = New System.Windows.Forms.Padding(4, 0, 0, 0)
        Me.lbl_Direktfenster_Versionsnummer_Befehlssyntax.Size = New System.Drawing.Size(48, 20)
        Me.lbl_Direktfenster_Versionsnummer_Befehlssyntax.TabIndex = 11
        Me.lbl_Direktfenster_Versionsnummer_Befehlssyntax.Text = "@#V"
        '
        'lbl_Direktfenster_TemperaturregisterAusgeben_Befehlssyntax
        '
        Me.lbl_Direktfenster_TemperaturregisterAusgeben_Befehlssyntax.Location = New System.Drawing.Point(3, 44)
        Me.lbl_Direktfenster_TemperaturregisterAusgeben_Befehlssyntax.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lbl_Direktfenster_TemperaturregisterAusgeben_Befehlssyntax.Name = "lbl_Direktfenster_TemperaturregisterAusgeben_Befehlssyntax"
        Me.lbl_Direktfenster_TemperaturregisterAusgeben_Befehlssyntax.Padding = New System.Windows.Forms.Padding(4, 0, 0, 0)
        Me.lbl_Direktfenster_TemperaturregisterAusgeben_Befehlssyntax.Size = New System.Drawing.Size(48, 20)
        Me.lbl_Direktfenster_TemperaturregisterAusgeben_Befehlssyntax.TabIndex = 13
        Me.lbl_Direktfenster_TemperaturregisterAusgeben_Befehlssyntax.Text = "@#Z"
        '
        'lbl_Direktfenster_SpeichernDerEinstellung_Befehlssyntax
        '
        Me.lbl_Direktfenster_SpeichernDerEinstellung_Befehlssyntax.Location = New System.Drawing.Point(3, 64)
        Me.lbl_Direktfenster_SpeichernDerEinstellung_Befehlssyntax.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lbl_Direktfenster_SpeichernDerEinstellung_Befehlssyntax.Name = "lbl_Direktfenster_SpeichernDerEinstellung_Befehlssyntax"
        Me.lbl_Direktfenster_SpeichernDerEinstellung_Befehlssyntax.Padding = New System.Windows.Forms.Padding(4, 0, 0, 0)
        Me.lbl_Direktfenster_SpeichernDerEinstellung_Befehlssyntax.Size = New System.Drawing.Size(48, 20)
        Me.lbl_Direktfenster_SpeichernDerEinstellung_Befehlssyntax.TabIndex = 14
        Me.lbl_Direktfenster_SpeichernDerEinstellung_Befehlssyntax.Text = "@#W"
        '
        'lbl_Direktfenster_Schrankenfunktion_Befehlssyntax
        '
        Me.lbl_Direktfenster_Schrankenfunktion_Befehlssyntax.Location = New System.Drawing.Point(3, 84)
        Me.lbl_Direktfenster_Schrankenfunktion_Befehlssyntax.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lbl_Direktfenster_Schrankenfunktion_Befehlssyntax.Name = "lbl_Direktfenster_Schrankenfunktion_Befehlssyntax"
        Me.lbl_Direktfenster_Schrankenfunktion_Befehlssyntax.Padding = New System.Windows.Forms.Padding(4, 0, 0, 0)
        Me.lbl_Direktfenster_Schrankenfunktion_Befehlssyntax.Size = New System.Drawing.Size(48, 20)
        Me.lbl_Direktfenster_Schrankenfunktion_Befehlssyntax.TabIndex = 12
        Me.lbl_Direktfenster_Schrankenfunktion_Befehlssyntax.Text = "@#P"
        Me.lbl_Direktfenster_Schrankenfunktion_Befehlssyntax.Visible = false
        '
        'tp_Testfenster
        '
        Me.tp_Testfenster.BackColor = System.Drawing.Color.Transparent
        Me.tp_Testfenster.Controls.Add(Me.tlp_Testfenster)
        Me.tp_Testfenster.Location = New System.Drawing.Point(4, 22)
        Me.tp_Testfenster.Name = "tp_Testfenster"
        Me.tp_Testfenster.Size = New System.Drawing.Size(634, 395)
        Me.tp_Testfenster.TabIndex = 4
        Me.tp_Testfenster.Text = "_Testfenster_"
        Me.tp_Testfenster.UseVisualStyleBackColor = true
        '
        'tlp_Testfenster
        '
        Me.tlp_Testfenster.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top  _
            Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.tlp_Testfenster.ColumnCount = 2
        Me.tlp_Testfenster.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50!))
        Me.tlp_Testfenster.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50!))
        Me.tlp_Testfenster.Controls.Add(Me.lbl_Testfenster_SP2, 1, 2)
        Me.tlp_Testfenster.Controls.Add(Me.lbl_Testfenster_Ausgabe_Analog_Beschriftung, 0, 1)
        Me.tlp_Testfenster.Controls.Add(Me.lbl_Testfenster_SP1, 0, 2)
        Me.tlp_Testfenster.Controls.Add(Me.lbl_Testfenster_Ausgabe_Analog, 1, 1)
        Me.tlp_Testfenster.Controls.Add(Me.lbl_Testfenster_Ausgabe_Entfernung_Beschriftung, 0, 0)
        Me.tlp_Testfenster.Controls.Add(Me.lbl_Testfenster_Ausgabe_Entfernung, 1, 0)
        Me.tlp_Testfenster.Location = New System.Drawing.Point(10, 8)
        Me.tlp_Testfenster.Margin = New System.Windows.Forms.Padding(0)
        Me.tlp_Testfenster.Name = "tlp_Testfenster"
        Me.tlp_Testfenster.RowCount = 3
        Me.tlp_Testfenster.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33!))
        Me.tlp_Testfenster.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33!))
        Me.tlp_Testfenster.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 34!))
        Me.tlp_Testfenster.Size = New System.Drawing.Size(614, 379)
        Me.tlp_Testfenster.TabIndex = 45
        '
        'lbl_Testfenster_SP2
        '
        Me.lbl_Testfenster_SP2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top  _
            Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.lbl_Testfenster_SP2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Testfenster_SP2.Font = New System.Drawing.Font("Microsoft Sans Serif", 66.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lbl_Testfenster_SP2.Location = New System.Drawing.Point(310, 253)
        Me.lbl_Testfenster_SP2.Margin = New System.Windows.Forms.Padding(3)
        Me.lbl_Testfenster_SP2.Name = "lbl_Testfenster_SP2"
        Me.lbl_Testfenster_SP2.Size = New System.Drawing.Size(301, 123)
        Me.lbl_Testfenster_SP2.TabIndex = 3
        Me.lbl_Testfenster_SP2.Text = "SP2"
        Me.lbl_Testfenster_SP2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Testfenster_Ausgabe_Analog_Beschriftung
        '
        Me.lbl_Testfenster_Ausgabe_Analog_Beschriftung.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top  _
            Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.lbl_Testfenster_Ausgabe_Analog_Beschriftung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Testfenster_Ausgabe_Analog_Beschriftung.Font = New System.Drawing.Font("Microsoft Sans Serif", 36!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lbl_Testfenster_Ausgabe_Analog_Beschriftung.Location = New System.Drawing.Point(3, 128)
        Me.lbl_Testfenster_Ausgabe_Analog_Beschriftung.Margin = New System.Windows.Forms.Padding(3)
        Me.lbl_Testfenster_Ausgabe_Analog_Beschriftung.Name = "lbl_Testfenster_Ausgabe_Analog_Beschriftung"
        Me.lbl_Testfenster_Ausgabe_Analog_Beschriftung.Size = New System.Drawing.Size(301, 119)
        Me.lbl_Testfenster_Ausgabe_Analog_Beschriftung.TabIndex = 9
        Me.lbl_Testfenster_Ausgabe_Analog_Beschriftung.Text = "_Analog_"
        Me.lbl_Testfenster_Ausgabe_Analog_Beschriftung.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Testfenster_SP1
        '
        Me.lbl_Testfenster_SP1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top  _
            Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.lbl_Testfenster_SP1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Testfenster_SP1.Font = New System.Drawing.Font("Microsoft Sans Serif", 66.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lbl_Testfenster_SP1.Location = New System.Drawing.Point(3, 253)
        Me.lbl_Testfenster_SP1.Margin = New System.Windows.Forms.Padding(3)
        Me.lbl_Testfenster_SP1.Name = "lbl_Testfenster_SP1"
        Me.lbl_Testfenster_SP1.Size = New System.Drawing.Size(301, 123)
        Me.lbl_Testfenster_SP1.TabIndex = 4
        Me.lbl_Testfenster_SP1.Text = "SP1"
        Me.lbl_Testfenster_SP1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Testfenster_Ausgabe_Analog
        '
        Me.lbl_Testfenster_Ausgabe_Analog.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top  _
            Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.lbl_Testfenster_Ausgabe_Analog.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Testfenster_Ausgabe_Analog.Font = New System.Drawing.Font("Microsoft Sans Serif", 64.25!)
        Me.lbl_Testfenster_Ausgabe_Analog.Location = New System.Drawing.Point(310, 128)
        Me.lbl_Testfenster_Ausgabe_Analog.Margin = New System.Windows.Forms.Padding(3)
        Me.lbl_Testfenster_Ausgabe_Analog.Name = "lbl_Testfenster_Ausgabe_Analog"
        Me.lbl_Testfenster_Ausgabe_Analog.Size = New System.Drawing.Size(301, 119)
        Me.lbl_Testfenster_Ausgabe_Analog.TabIndex = 1
        Me.lbl_Testfenster_Ausgabe_Analog.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Testfenster_Ausgabe_Entfernung_Beschriftung
        '
        Me.lbl_Testfenster_Ausgabe_Entfernung_Beschriftung.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top  _
            Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.lbl_Testfenster_Ausgabe_Entfernung_Beschriftung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Testfenster_Ausgabe_Entfernung_Beschriftung.Font = New System.Drawing.Font("Microsoft Sans Serif", 36!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lbl_Testfenster_Ausgabe_Entfernung_Beschriftung.Location = New System.Drawing.Point(3, 3)
        Me.lbl_Testfenster_Ausgabe_Entfernung_Beschriftung.Margin = New System.Windows.Forms.Padding(3)
        Me.lbl_Testfenster_Ausgabe_Entfernung_Beschriftung.Name = "lbl_Testfenster_Ausgabe_Entfernung_Beschriftung"
        Me.lbl_Testfenster_Ausgabe_Entfernung_Beschriftung.Size = New System.Drawing.Size(301, 119)
        Me.lbl_Testfenster_Ausgabe_Entfernung_Beschriftung.TabIndex = 8
        Me.lbl_Testfenster_Ausgabe_Entfernung_Beschriftung.Text = "_Entfernung_"
        Me.lbl_Testfenster_Ausgabe_Entfernung_Beschriftung.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Testfenster_Ausgabe_Entfernung
        '
        Me.lbl_Testfenster_Ausgabe_Entfernung.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top  _
            Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.lbl_Testfenster_Ausgabe_Entfernung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Testfenster_Ausgabe_Entfernung.Font = New System.Drawing.Font("Lucida Console", 53.75!)
        Me.lbl_Testfenster_Ausgabe_Entfernung.Location = New System.Drawing.Point(310, 3)
        Me.lbl_Testfenster_Ausgabe_Entfernung.Margin = New System.Windows.Forms.Padding(3)
        Me.lbl_Testfenster_Ausgabe_Entfernung.Name = "lbl_Testfenster_Ausgabe_Entfernung"
        Me.lbl_Testfenster_Ausgabe_Entfernung.Size = New System.Drawing.Size(301, 119)
        Me.lbl_Testfenster_Ausgabe_Entfernung.TabIndex = 0
        Me.lbl_Testfenster_Ausgabe_Entfernung.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tp_Messwerte_speichern
        '
        Me.tp_Messwerte_speichern.BackColor = System.Drawing.Color.Transparent
        Me.tp_Messwerte_speichern.Controls.Add(Me.lbl_Messwerte_Hinweis_Icon)
        Me.tp_Messwerte_speichern.Controls.Add(Me.lbl_Messwerte_Hinweis)
        Me.tp_Messwerte_speichern.Controls.Add(Me.grp_Messwerte_speichern_Liste)
        Me.tp_Messwerte_speichern.Controls.Add(Me.grp_Messwerte_speichern_Intervall)
        Me.tp_Messwerte_speichern.Controls.Add(Me.lv_Messwerte_speichern_Liste)
        Me.tp_Messwerte_speichern.Location = New System.Drawing.Point(4, 22)
        Me.tp_Messwerte_speichern.Name = "tp_Messwerte_speichern"
        Me.tp_Messwerte_speichern.Size = New System.Drawing.Size(634, 395)
        Me.tp_Messwerte_speichern.TabIndex = 5
        Me.tp_Messwerte_speichern.Text = "_Messwerte speichern_"
        Me.tp_Messwerte_speichern.UseVisualStyleBackColor = true
        '
        'lbl_Messwerte_Hinweis_Icon
        '
        Me.lbl_Messwerte_Hinweis_Icon.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lbl_Messwerte_Hinweis_Icon.Location = New System.Drawing.Point(396, 136)
        Me.lbl_Messwerte_Hinweis_Icon.Name = "lbl_Messwerte_Hinweis_Icon"
        Me.lbl_Messwerte_Hinweis_Icon.Size = New System.Drawing.Size(64, 47)
        Me.lbl_Messwerte_Hinweis_Icon.TabIndex = 153
        Me.lbl_Messwerte_Hinweis_Icon.Visible = false
        '
        'lbl_Messwerte_Hinweis
        '
        Me.lbl_Messwerte_Hinweis.Location = New System.Drawing.Point(396, 183)
        Me.lbl_Messwerte_Hinweis.Name = "lbl_Messwerte_Hinweis"
        Me.lbl_Messwerte_Hinweis.Size = New System.Drawing.Size(171, 100)
        Me.lbl_Messwerte_Hinweis.TabIndex = 152
        Me.lbl_Messwerte_Hinweis.Text = "_Die Anzahl der Messwerte hat 1000 überschritten. Um Speicherüberläufe zu vermeid"& _ 
            "en, werden nur die letzten 1000 Werte angezeigt. Beim Speichern werden jedoch al"& _ 
            "le Messwerte gesichert._"
        Me.lbl_Messwerte_Hinweis.Visible = false
        '
        'grp_Messwerte_speichern_Liste
        '
        Me.grp_Messwerte_speichern_Liste.Controls.Add(Me.btn_Messwerte_speichern_Liste_speichern)
        Me.grp_Messwerte_speichern_Liste.Controls.Add(Me.btn_Messwerte_speichern_Liste_leeren)
        Me.grp_Messwerte_speichern_Liste.Location = New System.Drawing.Point(396, 67)
        Me.grp_Messwerte_speichern_Liste.Name = "grp_Messwerte_speichern_Liste"
        Me.grp_Messwerte_speichern_Liste.Size = New System.Drawing.Size(170, 51)
        Me.grp_Messwerte_speichern_Liste.TabIndex = 151
        Me.grp_Messwerte_speichern_Liste.TabStop = false
        Me.grp_Messwerte_speichern_Liste.Text = "_Liste_"
        '
        'btn_Messwerte_speichern_Liste_speichern
        '
        Me.btn_Messwerte_speichern_Liste_speichern.Location = New System.Drawing.Point(6, 18)
        Me.btn_Messwerte_speichern_Liste_speichern.Name = "btn_Messwerte_speichern_Liste_speichern"
        Me.btn_Messwerte_speichern_Liste_speichern.Size = New System.Drawing.Size(71, 23)
        Me.btn_Messwerte_speichern_Liste_speichern.TabIndex = 148
        Me.btn_Messwerte_speichern_Liste_speichern.Text = "Speichern"
        Me.btn_Messwerte_speichern_Liste_speichern.UseVisualStyleBackColor = true
        '
        'btn_Messwerte_speichern_Liste_leeren
        '
        Me.btn_Messwerte_speichern_Liste_leeren.Location = New System.Drawing.Point(93, 18)
        Me.btn_Messwerte_speichern_Liste_leeren.Name = "btn_Messwerte_speichern_Liste_leeren"
        Me.btn_Messwerte_speichern_Liste_leeren.Size = New System.Drawing.Size(71, 23)
        Me.btn_Messwerte_speichern_Liste_leeren.TabIndex = 149
        Me.btn_Messwerte_speichern_Liste_leeren.Text = "Leeren"
        Me.btn_Messwerte_speichern_Liste_leeren.UseVisualStyleBackColor = true
        '
        'grp_Messwerte_speichern_Intervall
        '
        Me.grp_Messwerte_speichern_Intervall.Controls.Add(Me.Label16)
        Me.grp_Messwerte_speichern_Intervall.Controls.Add(Me.Label15)
        Me.grp_Messwerte_speichern_Intervall.Controls.Add(Me.lbl_Sekunden)
        Me.grp_Messwerte_speichern_Intervall.Controls.Add(Me.lbl_Minuten)
        Me.grp_Messwerte_speichern_Intervall.Controls.Add(Me.lbl_Stunden)
        Me.grp_Messwerte_speichern_Intervall.Controls.Add(Me.nud_Messwerte_speichern_Intervall_Sekunden)
        Me.grp_Messwerte_speichern_Intervall.Controls.Add(Me.nud_Messwerte_speichern_Intervall_Minuten)
        Me.grp_Messwerte_speichern_Intervall.Controls.Add(Me.nud_Messwerte_speichern_Intervall_Stunden)
        Me.grp_Messwerte_speichern_Intervall.Location = New System.Drawing.Point(396, 3)
        Me.grp_Messwerte_speichern_Intervall.Name = "grp_Messwerte_speichern_Intervall"
        Me.grp_Messwerte_speichern_Intervall.Size = New System.Drawing.Size(170, 58)
        Me.grp_Messwerte_speichern_Intervall.TabIndex = 2
        Me.grp_Messwerte_speichern_Intervall.TabStop = false
        Me.grp_Messwerte_speichern_Intervall.Text = "_Intervall_"
        '
        'Label16
        '
        Me.Label16.AutoSize = true
        Me.Label16.Location = New System.Drawing.Point(109, 36)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(10, 13)
        Me.Label16.TabIndex = 7
        Me.Label16.Text = ":"
        '
        'Label15
        '
        Me.Label15.AutoSize = true
        Me.Label15.Location = New System.Drawing.Point(50, 36)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(10, 13)
        Me.Label15.TabIndex = 6
        Me.Label15.Text = ":"
        '
        'lbl_Sekunden
        '
        Me.lbl_Sekunden.AutoSize = true
        Me.lbl_Sekunden.Location = New System.Drawing.Point(112, 16)
        Me.lbl_Sekunden.Name = "lbl_Sekunden"
        Me.lbl_Sekunden.Size = New System.Drawing.Size(56, 13)
        Me.lbl_Sekunden.TabIndex = 5
        Me.lbl_Sekunden.Text = "Sekunden"
        '
        'lbl_Minuten
        '
        Me.lbl_Minuten.AutoSize = true
        Me.lbl_Minuten.Location = New System.Drawing.Point(59, 16)
        Me.lbl_Minuten.Name = "lbl_Minuten"
        Me.lbl_Minuten.Size = New System.Drawing.Size(45, 13)
        Me.lbl_Minuten.TabIndex = 4
        Me.lbl_Minuten.Text = "Minuten"
        '
        'lbl_Stunden
        '
        Me.lbl_Stunden.AutoSize = true
        Me.lbl_Stunden.Location = New System.Drawing.Point(6, 16)
        Me.lbl_Stunden.Name = "lbl_Stunden"
        Me.lbl_Stunden.Size = New System.Drawing.Size(47, 13)
        Me.lbl_Stunden.TabIndex = 3
        Me.lbl_Stunden.Text = "Stunden"
        '
        'nud_Messwerte_speichern_Intervall_Sekunden
        '
        Me.nud_Messwerte_speichern_Intervall_Sekunden.Location = New System.Drawing.Point(125, 32)
        Me.nud_Messwerte_speichern_Intervall_Sekunden.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.nud_Messwerte_speichern_Intervall_Sekunden.Name = "nud_Messwerte_speichern_Intervall_Sekunden"
        Me.nud_Messwerte_speichern_Intervall_Sekunden.Size = New System.Drawing.Size(39, 20)
        Me.nud_Messwerte_speichern_Intervall_Sekunden.TabIndex = 2
        Me.nud_Messwerte_speichern_Intervall_Sekunden.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nud_Messwerte_speichern_Intervall_Sekunden.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nud_Messwerte_speichern_Intervall_Minuten
        '
        Me.nud_Messwerte_speichern_Intervall_Minuten.Location = New System.Drawing.Point(65, 32)
        Me.nud_Messwerte_speichern_Intervall_Minuten.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.nud_Messwerte_speichern_Intervall_Minuten.Name = "nud_Messwerte_speichern_Intervall_Minuten"
        Me.nud_Messwerte_speichern_Intervall_Minuten.Size = New System.Drawing.Size(39, 20)
        Me.nud_Messwerte_speichern_Intervall_Minuten.TabIndex = 1
        Me.nud_Messwerte_speichern_Intervall_Minuten.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nud_Messwerte_speichern_Intervall_Stunden
        '
        Me.nud_Messwerte_speichern_Intervall_Stunden.Location = New System.Drawing.Point(6, 32)
        Me.nud_Messwerte_speichern_Intervall_Stunden.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.nud_Messwerte_speichern_Intervall_Stunden.Name = "nud_Messwerte_speichern_Intervall_Stunden"
        Me.nud_Messwerte_speichern_Intervall_Stunden.Size = New System.Drawing.Size(39, 20)
        Me.nud_Messwerte_speichern_Intervall_Stunden.TabIndex = 0
        Me.nud_Messwerte_speichern_Intervall_Stunden.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lv_Messwerte_speichern_Liste
        '
        Me.lv_Messwerte_speichern_Liste.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top  _
            Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.lv_Messwerte_speichern_Liste.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ch_Nummer, Me.ch_Zeitstempel, Me.ch_Millisekunden, Me.ch_Entfernung, Me.ch_Zahlensystem})
        Me.lv_Messwerte_speichern_Liste.Location = New System.Drawing.Point(5, 3)
        Me.lv_Messwerte_speichern_Liste.Name = "lv_Messwerte_speichern_Liste"
        Me.lv_Messwerte_speichern_Liste.Size = New System.Drawing.Size(379, 384)
        Me.lv_Messwerte_speichern_Liste.TabIndex = 1
        Me.lv_Messwerte_speichern_Liste.UseCompatibleStateImageBehavior = false
        Me.lv_Messwerte_speichern_Liste.View = System.Windows.Forms.View.Details
        '
        'ch_Nummer
        '
        Me.ch_Nummer.Text = "Nummer"
        Me.ch_Nummer.Width = 54
        '
        'ch_Zeitstempel
        '
        Me.ch_Zeitstempel.Text = "Zeitstempel"
        Me.ch_Zeitstempel.Width = 111
        '
        'ch_Millisekunden
        '
        Me.ch_Millisekunden.Text = "ms"
        Me.ch_Millisekunden.Width = 30
        '
        'ch_Entfernung
        '
        Me.ch_Entfernung.Text = "Entfernung"
        Me.ch_Entfernung.Width = 70
        '
        'ch_Zahlensystem
        '
        Me.ch_Zahlensystem.Text = "_Zahlensystem_"
        Me.ch_Zahlensystem.Width = 92
        '
        'tp_Hilfe
        '
        Me.tp_Hilfe.BackColor = System.Drawing.Color.Transparent
        Me.tp_Hilfe.Controls.Add(Me.FlowLayoutPanel3)
        Me.tp_Hilfe.Controls.Add(Me.ll_Bedienungsanleitung_anzeigen)
        Me.tp_Hilfe.Controls.Add(Me.ll_EMail_galterex)
        Me.tp_Hilfe.Controls.Add(Me.Label8)
        Me.tp_Hilfe.Controls.Add(Me.lbl_Programmierung)
        Me.tp_Hilfe.Controls.Add(Me.Label5)
        Me.tp_Hilfe.Location = New System.Drawing.Point(4, 22)
        Me.tp_Hilfe.Name = "tp_Hilfe"
        Me.tp_Hilfe.Padding = New System.Windows.Forms.Padding(3)
        Me.tp_Hilfe.Size = New System.Drawing.Size(634, 395)
        Me.tp_Hilfe.TabIndex = 6
        Me.tp_Hilfe.Text = "_Hilfe_"
        Me.tp_Hilfe.UseVisualStyleBackColor = true
        '
        'FlowLayoutPanel3
        '
        Me.FlowLayoutPanel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FlowLayoutPanel3.Controls.Add(Me.lblAnwendername)
        Me.FlowLayoutPanel3.Controls.Add(Me.lblAnwenderstraße)
        Me.FlowLayoutPanel3.Controls.Add(Me.lblAnwenderOrt)
        Me.FlowLayoutPanel3.Controls.Add(Me.lblAnwenderland)
        Me.FlowLayoutPanel3.Controls.Add(Me.lblAnwendertelefonnummerBeschriftung)
        Me.FlowLayoutPanel3.Controls.Add(Me.lblAnwendertelefonnummer)
        Me.FlowLayoutPanel3.Controls.Add(Me.lblAnwenderfaxnummerBeschriftung)
        Me.FlowLayoutPanel3.Controls.Add(Me.lblAnwenderfaxnummer)
        Me.FlowLayoutPanel3.Controls.Add(Me.lblAnwenderEmailBeschriftung)
        Me.FlowLayoutPanel3.Controls.Add(Me.lblAnwenderemail)
        Me.FlowLayoutPanel3.Controls.Add(Me.lblAnwenderinternetBeschriftung)
        Me.FlowLayoutPanel3.Controls.Add(Me.lblAnwenderinternet)
        Me.FlowLayoutPanel3.Location = New System.Drawing.Point(13, 130)
        Me.FlowLayoutPanel3.Name = "FlowLayoutPanel3"
        Me.FlowLayoutPanel3.Padding = New System.Windows.Forms.Padding(1, 3, 0, 0)
        Me.FlowLayoutPanel3.Size = New System.Drawing.Size(200, 114)
        Me.FlowLayoutPanel3.TabIndex = 11
        '
        'lblAnwendername
        '
        Me.lblAnwendername.AutoSize = true
        Me.lblAnwendername.Location = New System.Drawing.Point(4, 3)
        Me.lblAnwendername.Name = "lblAnwendername"
        Me.lblAnwendername.Size = New System.Drawing.Size(104, 13)
        Me.lblAnwendername.TabIndex = 0
        Me.lblAnwendername.Text = "Muster Messtechnik AG"
        '
        'lblAnwenderstraße
        '
        Me.lblAnwenderstraße.Location = New System.Drawing.Point(4, 16)
        Me.lblAnwenderstraße.Name = "lblAnwenderstraße"
        Me.lblAnwenderstraße.Size = New System.Drawing.Size(196, 13)
        Me.lblAnwenderstraße.TabIndex = 1
        Me.lblAnwenderstraße.Text = "Musterstraße 1"
        '
        'lblAnwenderOrt
        '
        Me.lblAnwenderOrt.Location = New System.Drawing.Point(4, 29)
        Me.lblAnwenderOrt.Name = "lblAnwenderOrt"
        Me.lblAnwenderOrt.Size = New System.Drawing.Size(196, 13)
        Me.lblAnwenderOrt.TabIndex = 2
        Me.lblAnwenderOrt.Text = "99999 Beispielstadt"
        '
        'lblAnwenderland
        '
        Me.lblAnwenderland.Location = New System.Drawing.Point(4, 42)
        Me.lblAnwenderland.Name = "lblAnwenderland"
        Me.lblAnwenderland.Size = New System.Drawing.Size(186, 13)
        Me.lblAnwenderland.TabIndex = 3
        Me.lblAnwenderland.Text = "Germany"
        '
        'lblAnwendertelefonnummerBeschriftung
        '
        Me.lblAnwendertelefonnummerBeschriftung.Location = New System.Drawing.Point(4, 55)
        Me.lblAnwendertelefonnummerBeschriftung.Name = "lblAnwendertelefonnummerBeschriftung"
        Me.lblAnwendertelefonnummerBeschriftung.Size = New System.Drawing.Size(52, 13)
        Me.lblAnwendertelefonnummerBeschriftung.TabIndex = 4
        Me.lblAnwendertelefonnummerBeschriftung.Text = "Tel.:"
        '
        'lblAnwendertelefonnummer
        '
        Me.lblAnwendertelefonnummer.Location = New System.Drawing.Point(62, 55)
        Me.lblAnwendertelefonnummer.Name = "lblAnwendertelefonnummer"
        Me.lblAnwendertelefonnummer.Size = New System.Drawing.Size(129, 13)
        Me.lblAnwendertelefonnummer.TabIndex = 5
        Me.lblAnwendertelefonnummer.Text = "Label18"
        '
        'lblAnwenderfaxnummerBeschriftung
        '
        Me.lblAnwenderfaxnummerBeschriftung.Location = New System.Drawing.Point(4, 68)
        Me.lblAnwenderfaxnummerBeschriftung.Name = "lblAnwenderfaxnummerBeschriftung"
        Me.lblAnwenderfaxnummerBeschriftung.Size = New System.Drawing.Size(52, 13)
        Me.lblAnwenderfaxnummerBeschriftung.TabIndex = 6
        Me.lblAnwenderfaxnummerBeschriftung.Text = "Fax.:"
        '
        'lblAnwenderfaxnummer
        '
        Me.lblAnwenderfaxnummer.Location = New System.Drawing.Point(62, 68)
        Me.lblAnwenderfaxnummer.Name = "lblAnwenderfaxnummer"
        Me.lblAnwenderfaxnummer.Size = New System.Drawing.Size(129, 13)
        Me.lblAnwenderfaxnummer.TabIndex = 7
        Me.lblAnwenderfaxnummer.Text = "Label20"
        '
        'lblAnwenderEmailBeschriftung
        '
        Me.lblAnwenderEmailBeschriftung.Location = New System.Drawing.Point(4, 81)
        Me.lblAnwenderEmailBeschriftung.Name = "lblAnwenderEmailBeschriftung"
        Me.lblAnwenderEmailBeschriftung.Size = New System.Drawing.Size(52, 13)
        Me.lblAnwenderEmailBeschriftung.TabIndex = 8
        Me.lblAnwenderEmailBeschriftung.Text = "E-Mail:"
        '
        'lblAnwenderemail
        '
        Me.lblAnwenderemail.Location = New System.Drawing.Point(62, 81)
        Me.lblAnwenderemail.Name = "lblAnwenderemail"
        Me.lblAnwenderemail.Size = New System.Drawing.Size(129, 13)
        Me.lblAnwenderemail.TabIndex = 12
        Me.lblAnwenderemail.TabStop = true
        Me.lblAnwenderemail.Text = "LinkLabel1"
        '
        'lblAnwenderinternetBeschriftung
        '
        Me.lblAnwenderinternetBeschriftung.Location = New System.Drawing.Point(4, 94)
        Me.lblAnwenderinternetBeschriftung.Name = "lblAnwenderinternetBeschriftung"
        Me.lblAnwenderinternetBeschriftung.Size = New System.Drawing.Size(52, 13)
        Me.lblAnwenderinternetBeschriftung.TabIndex = 10
        Me.lblAnwenderinternetBeschriftung.Text = "Internet:"
        '
        'lblAnwenderinternet
        '
        Me.lblAnwenderinternet.Location = New System.Drawing.Point(62, 94)
        Me.lblAnwenderinternet.Name = "lblAnwenderinternet"
        Me.lblAnwenderinternet.Size = New System.Drawing.Size(129, 13)
        Me.lblAnwenderinternet.TabIndex = 13
        Me.lblAnwenderinternet.TabStop = true
        Me.lblAnwenderinternet.Text = "LinkLabel2"
        '
        'll_Bedienungsanleitung_anzeigen
        '
        Me.ll_Bedienungsanleitung_anzeigen.AutoSize = true
        Me.ll_Bedienungsanleitung_anzeigen.Location = New System.Drawing.Point(10, 261)
        Me.ll_Bedienungsanleitung_anzeigen.Name = "ll_Bedienungsanleitung_anzeigen"
        Me.ll_Bedienungsanleitung_anzeigen.Size = New System.Drawing.Size(164, 13)
        Me.ll_Bedienungsanleitung_anzeigen.TabIndex = 9
        Me.ll_Bedienungsanleitung_anzeigen.TabStop = true
        Me.ll_Bedienungsanleitung_anzeigen.Text = "_Bedienungsanleitung anzeigen_"
        Me.ll_Bedienungsanleitung_anzeigen.Visible = true
        '
        'll_EMail_galterex
        '
        Me.ll_EMail_galterex.AutoSize = true
        Me.ll_EMail_galterex.Location = New System.Drawing.Point(57, 87)
        Me.ll_EMail_galterex.Name = "ll_EMail_galterex"
        Me.ll_EMail_galterex.Size = New System.Drawing.Size(68, 13)
        Me.ll_EMail_galterex.TabIndex = 5
        Me.ll_EMail_galterex.TabStop = true
        Me.ll_EMail_galterex.Text = "info@entwickler.example"
        '
        'Label8
        '
        Me.Label8.AutoSize = true
        Me.Label8.Location = New System.Drawing.Point(13, 114)
        Me.Label8.Margin = New System.Windows.Forms.Padding(3, 10, 3, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(54, 13)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "Copyright:"
        '
        'lbl_Programmierung
        '
        Me.lbl_Programmierung.AutoSize = true
        Me.lbl_Programmierung.Location = New System.Drawing.Point(13, 13)
        Me.lbl_Programmierung.Margin = New System.Windows.Forms.Padding(3, 10, 3, 0)
        Me.lbl_Programmierung.Name = "lbl_Programmierung"
        Me.lbl_Programmierung.Size = New System.Drawing.Size(98, 13)
        Me.lbl_Programmierung.TabIndex = 2
        Me.lbl_Programmierung.Text = "_Programmierung:_"
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Location = New System.Drawing.Point(15, 31)
        Me.Label5.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Padding = New System.Windows.Forms.Padding(3)
        Me.Label5.Size = New System.Drawing.Size(198, 73)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Muster Softwareentwicklung"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"Beispielweg 1"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"12345 Musterstadt"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"Germany"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"E-Mail:"
        '
        'tim_Messwerte_speichern
        '
        Me.tim_Messwerte_speichern.Interval = 1000
        '
        'tim_Autoentfernung
        '
        Me.tim_Autoentfernung.Interval = 20
        '
        'lbl_Entfernung_angeben
        '
        Me.lbl_Entfernung_angeben.AutoSize = true
        Me.lbl_Entfernung_angeben.Location = New System.Drawing.Point(378, 7)
        Me.lbl_Entfernung_angeben.Name = "lbl_Entfernung_angeben"
        Me.lbl_Entfernung_angeben.Size = New System.Drawing.Size(104, 13)
        Me.lbl_Entfernung_angeben.TabIndex = 152
        Me.lbl_Entfernung_angeben.Text = "Entfernung angeben"
        Me.lbl_Entfernung_angeben.Visible = false
        '
        'tb_Entfernung
        '
        Me.tb_Entfernung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.tb_Entfernung.AutoSize = false
        Me.tb_Entfernung.Location = New System.Drawing.Point(488, 3)
        Me.tb_Entfernung.Name = "tb_Entfernung"
        Me.tb_Entfernung.Size = New System.Drawing.Size(145, 22)
        Me.tb_Entfernung.TabIndex = 155
        Me.tb_Entfernung.TickStyle = System.Windows.Forms.TickStyle.None
        Me.tb_Entfernung.Visible = false
        '
        'ts_Hauptmenü
        '
        Me.ts_Hauptmenü.Dock = System.Windows.Forms.DockStyle.None
        Me.ts_Hauptmenü.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ts_Hauptmenü.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsddb_UDSProg, Me.tsb_SensorkonfigurationProgrammieren, Me.tsb_Sensorausgabe, Me.tsb_Autoentfernung})
        Me.ts_Hauptmenü.Location = New System.Drawing.Point(1, 0)
        Me.ts_Hauptmenü.Name = "ts_Hauptmenü"
        Me.ts_Hauptmenü.Size = New System.Drawing.Size(388, 25)
        Me.ts_Hauptmenü.TabIndex = 156
        Me.ts_Hauptmenü.Text = "ToolStrip2"
        '
        'tsddb_UDSProg
        '
        Me.tsddb_UDSProg.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsddb_UDSProg.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsb_SensorSuchen, Me.tsb_SensorInitialisieren, Me.ToolStripSeparator4, Me.tsb_Offlinebetrieb, Me.ToolStripSeparator5, Me.tsb_SensorkonfigurationInDateiSpeichern, Me.tsb_SensorkonfigurationAusDateiLaden, Me.ToolStripSeparator6, Me.tsb_Sprache, Me.ToolStripSeparator1, Me.tsmi_SensoradressierungÄndern, Me.ToolStripSeparator2, Me.tsmi_Beenden})
        Me.tsddb_UDSProg.Image = CType(resources.GetObject("tsddb_UDSProg.Image"),System.Drawing.Image)
        Me.tsddb_UDSProg.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsddb_UDSProg.Name = "tsddb_UDSProg"
        Me.tsddb_UDSProg.Size = New System.Drawing.Size(62, 22)
        Me.tsddb_UDSProg.Text = "UDSProg"
        '
        'tsb_SensorSuchen
        '
        Me.tsb_SensorSuchen.Name = "tsb_SensorSuchen"
        Me.tsb_SensorSuchen.Size = New System.Drawing.Size(281, 22)
        Me.tsb_SensorSuchen.Text = "_Sensor suchen_"
        '
        'tsb_SensorInitialisieren
        '
        Me.tsb_SensorInitialisieren.Name = "tsb_SensorInitialisieren"
        Me.tsb_SensorInitialisieren.Size = New System.Drawing.Size(281, 22)
        Me.tsb_SensorInitialisieren.Text = "_Sensor initialisieren_"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(278, 6)
        '
        'tsb_Offlinebetrieb
        '
        Me.tsb_Offlinebetrieb.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsb_OfflinebetriebEinschalten, Me.tsb_Offlinebetrieb_SensorWählen})
        Me.tsb_Offlinebetrieb.Name = "tsb_Offlinebetrieb"
        Me.tsb_Offlinebetrieb.Size = New System.Drawing.Size(281, 22)
        Me.tsb_Offlinebetrieb.Text = "_Offlinebetrieb_"
        '
        'tsb_OfflinebetriebEinschalten
        '
        Me.tsb_OfflinebetriebEinschalten.CheckOnClick = true
        Me.tsb_OfflinebetriebEinschalten.Name = "tsb_OfflinebetriebEinschalten"
        Me.tsb_OfflinebetriebEinschalten.Size = New System.Drawing.Size(167, 22)
        Me.tsb_OfflinebetriebEinschalten.Text = "_Ein_"
        '
        'tsb_Offlinebetrieb_SensorWählen
        '
        Me.tsb_Offlinebetrieb_SensorWählen.Name = "tsb_Offlinebetrieb_SensorWählen"
        Me.tsb_Offlinebetrieb_SensorWählen.Size = New System.Drawing.Size(167, 22)
        Me.tsb_Offlinebetrieb_SensorWählen.Text = "_Sensor wählen_"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(278, 6)
        '
        'tsb_SensorkonfigurationInDateiSpeichern
        '
        Me.tsb_SensorkonfigurationInDateiSpeichern.Name = "tsb_SensorkonfigurationInDateiSpeichern"
        Me.tsb_SensorkonfigurationInDateiSpeichern.Size = New System.Drawing.Size(281, 22)
        Me.tsb_SensorkonfigurationInDateiSpeichern.Text = "_Sensorkonfiguration in Datei speichern_"
        '
        'tsb_SensorkonfigurationAusDateiLaden
        '
        Me.tsb_SensorkonfigurationAusDateiLaden.Name = "tsb_SensorkonfigurationAusDateiLaden"
        Me.tsb_SensorkonfigurationAusDateiLaden.Size = New System.Drawing.Size(281, 22)
        Me.tsb_SensorkonfigurationAusDateiLaden.Text = "_Sensorkonfiguration aus Datei laden_"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(278, 6)
        '
        'tsb_Sprache
        '
        Me.tsb_Sprache.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsb_Sprache_Deutsch, Me.tsb_Sprache_English, Me.tsb_Sprache_Francais})
        Me.tsb_Sprache.Name = "tsb_Sprache"
        Me.tsb_Sprache.Size = New System.Drawing.Size(281, 22)
        Me.tsb_Sprache.Text = "_Sprache_"
        '
        'tsb_Sprache_Deutsch
        '
        Me.tsb_Sprache_Deutsch.CheckOnClick = true
        Me.tsb_Sprache_Deutsch.Name = "tsb_Sprache_Deutsch"
        Me.tsb_Sprache_Deutsch.Size = New System.Drawing.Size(125, 22)
        Me.tsb_Sprache_Deutsch.Tag = "0"
        Me.tsb_Sprache_Deutsch.Text = "Deutsch"
        '
        'tsb_Sprache_English
        '
        Me.tsb_Sprache_English.CheckOnClick = true
        Me.tsb_Sprache_English.Name = "tsb_Sprache_English"
        Me.tsb_Sprache_English.Size = New System.Drawing.Size(125, 22)
        Me.tsb_Sprache_English.Tag = "1"
        Me.tsb_Sprache_English.Text = "English"
        '
        'tsb_Sprache_Francais
        '
        Me.tsb_Sprache_Francais.CheckOnClick = true
        Me.tsb_Sprache_Francais.Name = "tsb_Sprache_Francais"
        Me.tsb_Sprache_Francais.Size = New System.Drawing.Size(125, 22)
        Me.tsb_Sprache_Francais.Tag = "2"
        Me.tsb_Sprache_Francais.Text = "Francais"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(278, 6)
        '
        'tsmi_SensoradressierungÄndern
        '
        Me.tsmi_SensoradressierungÄndern.Name = "tsmi_SensoradressierungÄndern"
        Me.tsmi_SensoradressierungÄndern.Size = New System.Drawing.Size(281, 22)
        Me.tsmi_SensoradressierungÄndern.Text = "_Sensoradressierung_"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(278, 6)
        '
        'tsmi_Beenden
        '
        Me.tsmi_Beenden.Name = "tsmi_Beenden"
        Me.tsmi_Beenden.Size = New System.Drawing.Size(281, 22)
        Me.tsmi_Beenden.Text = "_Beenden_"
        '
        'tsb_SensorkonfigurationProgrammieren
        '
        Me.tsb_SensorkonfigurationProgrammieren.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsb_SensorkonfigurationProgrammieren.Image = CType(resources.GetObject("tsb_SensorkonfigurationProgrammieren.Image"),System.Drawing.Image)
        Me.tsb_SensorkonfigurationProgrammieren.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsb_SensorkonfigurationProgrammieren.Name = "tsb_SensorkonfigurationProgrammieren"
        Me.tsb_SensorkonfigurationProgrammieren.Size = New System.Drawing.Size(95, 22)
        Me.tsb_SensorkonfigurationProgrammieren.Text = "_Programmieren_"
        '
        'tsb_Sensorausgabe
        '
        Me.tsb_Sensorausgabe.CheckOnClick = true
        Me.tsb_Sensorausgabe.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsb_Sensorausgabe.Image = CType(resources.GetObject("tsb_Sensorausgabe.Image"),System.Drawing.Image)
        Me.tsb_Sensorausgabe.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsb_Sensorausgabe.Name = "tsb_Sensorausgabe"
        Me.tsb_Sensorausgabe.Size = New System.Drawing.Size(97, 22)
        Me.tsb_Sensorausgabe.Text = "_Sensorausgabe_"
        '
        'tsb_Autoentfernung
        '
        Me.tsb_Autoentfernung.CheckOnClick = true
        Me.tsb_Autoentfernung.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsb_Autoentfernung.Image = CType(resources.GetObject("tsb_Autoentfernung.Image"),System.Drawing.Image)
        Me.tsb_Autoentfernung.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsb_Autoentfernung.Name = "tsb_Autoentfernung"
        Me.tsb_Autoentfernung.Size = New System.Drawing.Size(100, 22)
        Me.tsb_Autoentfernung.Text = "_Autoentfernung_"
        Me.tsb_Autoentfernung.Visible = false
        '
        'tim_COMPortSchließenBeimProgrammBeenden
        '
        Me.tim_COMPortSchließenBeimProgrammBeenden.Interval = 1
        '
        'timSchreibenInArbeitsspeicherDesSensorsWiederErlauben
        '
        Me.timSchreibenInArbeitsspeicherDesSensorsWiederErlauben.Interval = 200
        '
        'tim_ProgrammierenErlauben2
        '
        Me.tim_ProgrammierenErlauben2.Interval = 1200
        '
        'Schaltpunkt2
        '
        Me.Schaltpunkt2._Art = UDSProg.uc_Schaltpunkt.enum_Art.Schaltpunkt
        Me.Schaltpunkt2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Schaltpunkt2.BackColor = System.Drawing.Color.Transparent
        Me.Schaltpunkt2.Location = New System.Drawing.Point(6, 289)
        Me.Schaltpunkt2.Name = "Schaltpunkt2"
        Me.Schaltpunkt2.Size = New System.Drawing.Size(466, 104)
        Me.Schaltpunkt2.TabIndex = 46
        '
        'Analogausgang
        '
        Me.Analogausgang._Art = UDSProg.uc_Schaltpunkt.enum_Art.Analogausgang
        Me.Analogausgang.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Analogausgang.BackColor = System.Drawing.Color.Transparent
        Me.Analogausgang.Location = New System.Drawing.Point(6, 7)
        Me.Analogausgang.Name = "Analogausgang"
        Me.Analogausgang.Size = New System.Drawing.Size(621, 104)
        Me.Analogausgang.TabIndex = 46
        '
        'Schaltpunkt1
        '
        Me.Schaltpunkt1._Art = UDSProg.uc_Schaltpunkt.enum_Art.Schaltpunkt
        Me.Schaltpunkt1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Schaltpunkt1.BackColor = System.Drawing.Color.Transparent
        Me.Schaltpunkt1.Location = New System.Drawing.Point(6, 184)
        Me.Schaltpunkt1.Name = "Schaltpunkt1"
        Me.Schaltpunkt1.Size = New System.Drawing.Size(466, 104)
        Me.Schaltpunkt1.TabIndex = 45
        '
        'frm_Hauptformular
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(634, 446)
        Me.Controls.Add(Me.tb_Entfernung)
        Me.Controls.Add(Me.lbl_Entfernung_angeben)
        Me.Controls.Add(Me.ts_Hauptmenü)
        Me.Controls.Add(Me.TabControl1)
        Me.DoubleBuffered = true
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.MaximizeBox = false
        Me.MaximumSize = New System.Drawing.Size(1024, 480)
        Me.MinimumSize = New System.Drawing.Size(640, 480)
        Me.Name = "frm_Hauptformular"
        Me.Text = "_Hauptformular_"
        Me.gb_Schaltpunkte_Art.ResumeLayout(false)
        Me.gb_Schaltpunkte_Art.PerformLayout
        Me.gb_Logo.ResumeLayout(false)
        CType(Me.pb_Logo,System.ComponentModel.ISupportInitialize).EndInit
        Me.gp_Hauptformluar_Sensordaten.ResumeLayout(false)
        Me.gb_aktuelle_Werte.ResumeLayout(false)
        Me.gb_aktuelle_Werte.PerformLayout
        Me.TabControl1.ResumeLayout(false)
        Me.tp_EinstellungDerAusgänge.ResumeLayout(false)
        Me.tp_EinstellungDerAusgänge.PerformLayout
        Me.tp_erweiterte_Sensorkonfiguration.ResumeLayout(false)
        Me.tp_erweiterte_Sensorkonfiguration.PerformLayout
        Me.pnl_erweiterte_Sensorkonfiguration.ResumeLayout(false)
        Me.pnl_erweiterte_Sensorkonfiguration.PerformLayout
        CType(Me.nud_Sensoradresse,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.nud_Sendezeit,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.nud_Offsetabgleich,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.nud_Steigungsabgleich,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.nud_Over_Range,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.nud_Ausrastzähler,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.nud_Einrastzähler,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.nud_Under_Range,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.PictureBox1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.nud_Spezialregister,System.ComponentModel.ISupportInitialize).EndInit
        Me.tp_Direktfenster.ResumeLayout(false)
        Me.flp_Direktfenster_Kontexthilfe.ResumeLayout(false)
        Me.gb_Direktfenster_Eingabe.ResumeLayout(false)
        Me.gb_Direktfenster_Eingabe.PerformLayout
        Me.gb_DirektfensterBefehleMitParameter.ResumeLayout(false)
        Me.FlowLayoutPanel1.ResumeLayout(false)
        Me.gb_Direktfenster_Ausgabe.ResumeLayout(false)
        Me.gb_Direktfenster_Ausgabe.PerformLayout
        Me.gb_DirektfensterBefehleOhneParameter.ResumeLayout(false)
        Me.ts_Direktfenster_BefehleOhneParameter.ResumeLayout(false)
        Me.ts_Direktfenster_BefehleOhneParameter.PerformLayout
        Me.FlowLayoutPanel2.ResumeLayout(false)
        Me.tp_Testfenster.ResumeLayout(false)
        Me.tlp_Testfenster.ResumeLayout(false)
        Me.tp_Messwerte_speichern.ResumeLayout(false)
        Me.grp_Messwerte_speichern_Liste.ResumeLayout(false)
        Me.grp_Messwerte_speichern_Intervall.ResumeLayout(false)
        Me.grp_Messwerte_speichern_Intervall.PerformLayout
        CType(Me.nud_Messwerte_speichern_Intervall_Sekunden,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.nud_Messwerte_speichern_Intervall_Minuten,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.nud_Messwerte_speichern_Intervall_Stunden,System.ComponentModel.ISupportInitialize).EndInit
        Me.tp_Hilfe.ResumeLayout(false)
        Me.tp_Hilfe.PerformLayout
        Me.FlowLayoutPanel3.ResumeLayout(false)
        Me.FlowLayoutPanel3.PerformLayout
        CType(Me.tb_Entfernung,System.ComponentModel.ISupportInitialize).EndInit
        Me.ts_Hauptmenü.ResumeLayout(false)
        Me.ts_Hauptmenü.PerformLayout
        Me.ResumeLayout(false)
        Me.PerformLayout

    End Sub
End Class
