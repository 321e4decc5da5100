' Fills the main form's captions from the language table, works out which sensor the program talks
' to, shows that sensor's data, and schedules writing the configuration to the sensor's EEPROM.
' SensorFestlegen drives the sensor setup. It runs SensorSuchen, falls back to SensorWählen when
' no sensor answers, then hands over to WeiterbehandlungNachFestgelegtemSensor, which checks and
' displays the result. The offline flag Offlinebetrieb, Programmeinstellungen and the
' Sensor_suchen dialog are shared across these steps. Programming runs in a fixed order:
' SensorkonfigurationProgrammierenVorbereiten starts a timer, the timer waits until Befehlsliste
' is empty, and only then is SensorkonfigurationProgrammieren called, either directly or through a
' second timer.
Partial Public Class frm_Hauptformular
    Inherits System.Windows.Forms.Form

#Region "Sprache zuweisen"
    ''' <summary>
    ''' Each caption is looked up by its index in mod_Haupt.Sprache, so changing a text means
    ''' editing the language table, not this code. One index can feed several controls: 22 labels
    ''' the distance on the first tab, the test tab and the measurement list, and 53 is used for all
    ''' three count labels.
    ''' </summary>
    Private Sub Sprache_zuweisen()
        tsb_SensorausgabeTextZuweisen()

        mod_Haupt.HauptformularTitelSetzen(sp)

        lbl_Entfernung_angeben.Text = mod_Haupt.Sprache(203)  'diese Zeile muss vor allen Umsortierungen angeordnet werden

        ' Werkzeugleiste
        tsb_SensorInitialisieren.Text = mod_Haupt.Sprache(56)
        tsb_SensorSuchen.Text = mod_Haupt.Sprache(97)
        tsb_Offlinebetrieb.Text = mod_Haupt.Sprache(66)
        tsb_OfflinebetriebEinschalten.Text = mod_Haupt.Sprache(197)
        tsb_Offlinebetrieb_SensorWählen.Text = mod_Haupt.Sprache(81)
        tsb_SensorkonfigurationInDateiSpeichern.Text = mod_Haupt.Sprache(198)
        tsb_SensorkonfigurationAusDateiLaden.Text = mod_Haupt.Sprache(199)
        tsb_Sprache.Text = mod_Haupt.Sprache(69)

        ' Hauptmenü
        tsmi_Beenden.Text = mod_Haupt.Sprache(200)
        tsmi_SensoradressierungÄndern.Text = mod_Haupt.Sprache(254)

        'Reiter 1
        lbl_Ausgabe_Analog_Beschriftung.Text = mod_Haupt.Sprache(23)
        lbl_Ausgabe_Entfernung_Beschriftung.Text = mod_Haupt.Sprache(22)
        tp_EinstellungDerAusgänge.Text = mod_Haupt.Sprache(52)
        Analogausgang.gp_Rahmen.Text = mod_Haupt.Sprache(2)
        Analogausgang.lbl_Position.Text = mod_Haupt.Sprache(3)
        Analogausgang.lbl_Hysterese.Text = mod_Haupt.Sprache(4)
        Analogausgang.cb_Analogausgang_invertiert.Text = mod_Haupt.Sprache(30)

        lbl_Hauptformular_Schaltpunkte.Text = mod_Haupt.Sprache(6)
        gb_Schaltpunkte_Art.Text = mod_Haupt.Sprache(7)
        rb_Schaltpunkte_Art_Grenzschalter.Text = mod_Haupt.Sprache(8)
        rb_Schaltpunkte_Art_Bereichsüberwachung.Text = mod_Haupt.Sprache(9)

        ' Both switch point frames share text 10 and differ only in the appended number, giving
        ' "<text 10> 1" and "<text 10> 2".
        Schaltpunkt1.gp_Rahmen.Text = mod_Haupt.Sprache(10) & " 1"
        Schaltpunkt2.gp_Rahmen.Text = mod_Haupt.Sprache(10) & " 2"

        gp_Hauptformluar_Sensordaten.Text = mod_Haupt.Sprache(15)

        ' The five caption lines are joined with vbCrLf so they line up with the five value lines
        ' that Sensoreigenschaften_darstellen writes into lbl_Sensordaten: minimum range, maximum
        ' range, type, interface and frequency.
        lbl_Sensordatenbeschriftungen.Text = mod_Haupt.Sprache(16) & vbCrLf & mod_Haupt.Sprache(17) & vbCrLf & mod_Haupt.Sprache(18) & vbCrLf & mod_Haupt.Sprache(19) & vbCrLf & mod_Haupt.Sprache(20)

        gb_aktuelle_Werte.Text = mod_Haupt.Sprache(21)

        tsb_SensorkonfigurationProgrammieren.Text = mod_Haupt.Sprache(29)
        ' This caption is built from two table entries joined by a space, so both indices must
        ' stay valid.
        tsb_Autoentfernung.Text = mod_Haupt.Sprache(204) & " " & mod_Haupt.Sprache(76)

        Schaltpunkt1.rb_NO.Text = mod_Haupt.Sprache(11)
        Schaltpunkt1.rb_NC.Text = mod_Haupt.Sprache(12)
        Schaltpunkt1.lbl_Position.Text = mod_Haupt.Sprache(13)
        Schaltpunkt1.lbl_Hysterese.Text = mod_Haupt.Sprache(14)

        Schaltpunkt2.rb_NO.Text = mod_Haupt.Sprache(11)
        Schaltpunkt2.rb_NC.Text = mod_Haupt.Sprache(12)
        Schaltpunkt2.lbl_Position.Text = mod_Haupt.Sprache(13)
        Schaltpunkt2.lbl_Hysterese.Text = mod_Haupt.Sprache(14)


        'Sprachenauswahl
        tsb_Sprache_Deutsch.Text = gesamte_Sprachdatei.Überschriften(0)
        If Programmeinstellungen.mySprache = Sprachen.deutsch Then tsb_Sprache_Deutsch.Checked = True
        tsb_Sprache_English.Text = gesamte_Sprachdatei.Überschriften(1)
        If Programmeinstellungen.mySprache = Sprachen.englisch Then tsb_Sprache_English.Checked = True
        tsb_Sprache_Francais.Text = gesamte_Sprachdatei.Überschriften(2)
        If Programmeinstellungen.mySprache = Sprachen.französisch Then tsb_Sprache_Francais.Checked = True

        'Reiter 4  - erweiterte Sensorkonfiguration
        lbl_Messzykluszeit.Text = mod_Haupt.Sprache(31)
        lbl_Under_Range.Text = mod_Haupt.Sprache(32)
        lbl_Sendezeit.Text = mod_Haupt.Sprache(33)
        lbl_Offsetabgleich.Text = mod_Haupt.Sprache(34)
        lbl_Steigungsabgleich.Text = mod_Haupt.Sprache(35)
        lbl_SensoradresseBeschriftung.Text = mod_Haupt.Sprache(96)
        lbl_Fensterbreite.Text = mod_Haupt.Sprache(36)
        lbl_Einrastzähler.Text = mod_Haupt.Sprache(37)
        lbl_Ausrastzähler.Text = mod_Haupt.Sprache(38)
        lbl_Over_Range.Text = mod_Haupt.Sprache(39)
        lbl_Spezialregister.Text = mod_Haupt.Sprache(40)
        cb_Mittelwertbildung.Text = mod_Haupt.Sprache(41)
        cb_serielle_Ausgabe_aus.Text = mod_Haupt.Sprache(42)
        cb_lebenderAnalogausgang.Text = mod_Haupt.Sprache(43)
        lbl_Hinweis.Text = mod_Haupt.Sprache(44)
        lbl_Anzahl1.Text = mod_Haupt.Sprache(53)
        lbl_Anzahl2.Text = mod_Haupt.Sprache(53)
        lbl_Anzahl3.Text = mod_Haupt.Sprache(53)
        lbl_erweiterte_Sensorkonfiguration_Zahlensystem_der_Entfernungsausgabe.Text = mod_Haupt.Sprache(202)
        lbl_Maßeinheit_Hysterese.Text = mod_Haupt.Sprache(94)

        tp_Testfenster.Text = mod_Haupt.Sprache(74)
        lbl_Testfenster_Ausgabe_Entfernung_Beschriftung.Text = mod_Haupt.Sprache(22)
        lbl_Testfenster_Ausgabe_Analog_Beschriftung.Text = mod_Haupt.Sprache(23)
        tp_erweiterte_Sensorkonfiguration.Text = mod_Haupt.Sprache(54)
        tp_Direktfenster.Text = mod_Haupt.Sprache(75)
        gb_Direktfenster_Eingabe.Text = mod_Haupt.Sprache(55)

        ' Rubrik: Direktfenster  Befehle ohne Parameter 
        tsb_Direktfenster_Konfiguration_ausgeben.Text = mod_Haupt.Sprache(57)
        tsb_Direktfenster_Versionsnummer.Text = mod_Haupt.Sprache(95)
        gb_Direktfenster_Ausgabe.Text = mod_Haupt.Sprache(58)
        gb_DirektfensterBefehleOhneParameter.Text = mod_Haupt.Sprache(167)
        tsb_Direktfenster_Konfiguration_ausgeben.Text = mod_Haupt.Sprache(168)
        tsb_Direktfenster_Versionsnummer.Text = mod_Haupt.Sprache(169)
        tsb_Direktfenster_Schrankenfunktion.Text = mod_Haupt.Sprache(170)
        tsb_Direktfenster_TemperaturregisterAusgeben.Text = mod_Haupt.Sprache(171)
        tsb_Direktfenster_SpeichernDerEinstellung.Text = mod_Haupt.Sprache(172)

        ' Rubrik: Direktfenster Befehle mit Parametern
        gb_DirektfensterBefehleMitParameter.Text = mod_Haupt.Sprache(173)
        lbl_Direktfenster_AdresseEinstellen.Text = mod_Haupt.Sprache(174)
        lbl_Direktfenster_AnalogausgangSpanne.Text = mod_Haupt.Sprache(175)
        lbl_Direktfenster_AnalogausgangOffset.Text = mod_Haupt.Sprache(176)
        lbl_Direktfenster_Underrangeeinstellung.Text = mod_Haupt.Sprache(177)
        lbl_Direktfenster_MessfrequenzEinstellen.Text = mod_Haupt.Sprache(178)
        lbl_Direktfenster_Sendezeit.Text = mod_Haupt.Sprache(179)
        lbl_Direktfenster_Einrastzähler.Text = mod_Haupt.Sprache(180)
        lbl_Direktfenster_Austastzähler.Text = mod_Haupt.Sprache(181)
        lbl_Direktfenster_OverrangeAustastung.Text = mod_Haupt.Sprache(182)
        lbl_Direktfenster_SpezielleFunktion.Text = mod_Haupt.Sprache(183)
        lbl_Direktfenster_Steigungsabgleich.Text = mod_Haupt.Sprache(184)
        lbl_Direktfenster_Offsetabgleich.Text = mod_Haupt.Sprache(185)
        lbl_Direktfenster_Holdbetrieb.Text = mod_Haupt.Sprache(186)
        lbl_Direktfenster_Moderegister.Text = mod_Haupt.Sprache(187)
        lbl_Direktfenster_Mode1register.Text = mod_Haupt.Sprache(188)
        lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt1Position.Text = mod_Haupt.Sprache(189)
        lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt2Position.Text = mod_Haupt.Sprache(190)
        lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt1Hysterese.Text = mod_Haupt.Sprache(191)
        lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt2Hysterese.Text = mod_Haupt.Sprache(192)

        tp_Messwerte_speichern.Text = mod_Haupt.Sprache(59)
        ch_Nummer.Text = mod_Haupt.Sprache(60)
        ch_Zeitstempel.Text = mod_Haupt.Sprache(61)
        ch_Entfernung.Text = mod_Haupt.Sprache(22)
        ch_Zahlensystem.Text = mod_Haupt.Sprache(205)

        grp_Messwerte_speichern_Intervall.Text = mod_Haupt.Sprache(62)
        lbl_Stunden.Text = mod_Haupt.Sprache(63)
        lbl_Minuten.Text = mod_Haupt.Sprache(64)
        lbl_Sekunden.Text = mod_Haupt.Sprache(65)
        grp_Messwerte_speichern_Liste.Text = mod_Haupt.Sprache(67)
        btn_Messwerte_speichern_Liste_speichern.Text = mod_Haupt.Sprache(27)
        btn_Messwerte_speichern_Liste_leeren.Text = mod_Haupt.Sprache(68)
        lbl_Messwerte_Hinweis.Text = mod_Haupt.Sprache(201)

        'Reiter 7 --------------------------------------------------------------------- Hilfe -------------------------------
        tp_Hilfe.Text = mod_Haupt.Sprache(5)
        lbl_Programmierung.Text = mod_Haupt.Sprache(89)
        ll_Bedienungsanleitung_anzeigen.Text = mod_Haupt.Sprache(90)

        ' Anhang: Beschreibung, Anwender, ...
        lblAnwendername.Text = mod_Haupt.Anwendername
        lblAnwenderstraße.Text = mod_Haupt.Anwenderstraße
        lblAnwenderOrt.Text = mod_Haupt.Anwenderort
        lblAnwenderland.Text = mod_Haupt.Anwenderland
        lblAnwendertelefonnummer.Text = mod_Haupt.Anwendertelefonnummer
        lblAnwenderfaxnummer.Text = mod_Haupt.Anwenderfaxnummer
        lblAnwenderemail.Text = mod_Haupt.Anwenderemail
        lblAnwenderinternet.Text = mod_Haupt.Anwenderinternet

    End Sub
#End Region

#Region "Sensor festlegen"
    ''' <summary>
    ''' The search result picks one of three follow-ups, and Offlinebetrieb_umschalten runs at the
    ''' end in every case, even when the manual choice was cancelled and no follow-up ran.
    ''' </summary>
    Private Sub SensorFestlegen()
        Select Case SensorSuchen()
            ' With no answer or an aborted search, the user picks a sensor by hand. Both the
            ' working configuration and the "before changes" copy are loaded from the same factory
            ' string, so they start out equal.
            Case enum_SensorSuchenErgebnis.KeineAntwort, enum_SensorSuchenErgebnis.Abgebrochen
                If SensorWählen() = True Then
                    Sensorkonfiguration.AusKonfigurationstring(Sensor.Werkseinstellungen)
                    Sensorkonfiguration_vor_Änderungen.AusKonfigurationstring(Sensor.Werkseinstellungen)
                    WeiterbehandlungNachFestgelegtemSensor()
                End If
            ' The return value of SensorWählen is ignored here, so the follow-up runs whether or
            ' not the user confirms. Cancelling still ends the program inside SensorWählen when no
            ' sensor id was ever stored (-1).
            Case enum_SensorSuchenErgebnis.KonfigWurdeEmpfangen 'die fest angeschlossene Kennnummer bleibt bestehen
                SensorWählen()
                Offlinebetrieb = False
                WeiterbehandlungNachFestgelegtemSensor()
            Case enum_SensorSuchenErgebnis.NeuerSensor
                Offlinebetrieb = False
                WeiterbehandlungNachFestgelegtemSensor()
        End Select

        Offlinebetrieb_umschalten()
    End Sub

    Private Sub WeiterbehandlungNachFestgelegtemSensor()
        ' For a sensor flagged IstNeuer, the user picks the analog output kind. OK stores 1, shown
        ' later as "V"; Cancel stores 2, shown as "mA". Any other dialog result leaves the value
        ' as it was.
        If Sensor.IstNeuer = True Then
            Dim Messagebox As New frm_ErweiterteMessagebox
            Messagebox.Text = mod_Haupt.Sprache(207)
            Messagebox.Label1.Text = mod_Haupt.Sprache(208)
            Messagebox.btn_OK.Text = mod_Haupt.Sprache(209)
            Messagebox.btn_Abbrechen.Text = mod_Haupt.Sprache(210)
            Select Case Messagebox.ShowDialog()
                Case Windows.Forms.DialogResult.OK : Sensor.Analogausgang_Spannung_oder_Strom = 1
                Case Windows.Forms.DialogResult.Cancel : Sensor.Analogausgang_Spannung_oder_Strom = 2
            End Select
        Else
            ' Only a known sensor's identifier is saved in the settings; new sensors are not
            ' stored.
            cls_Programmeinstellungen.Einstellung_speichern("Sensor", Programmeinstellungen.Sensorkennzahl.ToString)
        End If
        ' Sensoreigenschaften_darstellen sets the switch point minimum and maximum before
        ' Sensorkonfiguration_darstellen runs, so the limits are already in place when the
        ' configuration is displayed.
        KonfigurationszeichenfolgeAufValiditätPrüfen()
        Sensoreigenschaften_darstellen()
        Sensorkonfiguration_darstellen(False)
    End Sub

    ''' <summary>
    ''' The Programmeinstellungen.Sensoradressierung setting selects the path. Value 35 gets a
    ''' single search; any other value gets a search plus an optional broadcast retry, which can
    ''' switch the setting to 35.
    ''' </summary>
    Private Function SensorSuchen() As enum_SensorSuchenErgebnis


        Select Case Programmeinstellungen.Sensoradressierung
            ' With addressing 35 a failed search never retries. If the program is already offline,
            ' message 88 is shown. Otherwise the dialog offers offline mode (OK), and Cancel ends
            ' the whole program through End.
            Case 35
                Sensor_suchen = New frm_Sensor_suchen
                ' The receive buffer is emptied before each new search dialog, so no data received
                ' earlier is still present when the search starts.
                Empfang.Length = 0
                Sensor_suchen.ShowDialog() 'Modal
                If Sensor_suchen.Ergebnis = enum_SensorSuchenErgebnis.Abgebrochen Or Sensor_suchen.Ergebnis = enum_SensorSuchenErgebnis.KeineAntwort Then
                    If Offlinebetrieb = True Then
                        MsgBox(Sprache(88))
                    Else
                        Dim Messagebox As New frm_ErweiterteMessagebox
                        Messagebox.Text = mod_Haupt.Sprache(242)
                        Messagebox.Label1.Text = mod_Haupt.Sprache(266)
                        Messagebox.btn_OK.Text = mod_Haupt.Sprache(66)
                        Messagebox.btn_Abbrechen.Text = mod_Haupt.Sprache(49)
                        Messagebox.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
                        If Messagebox.ShowDialog = Windows.Forms.DialogResult.Cancel Then End
                        Offlinebetrieb = True
                    End If
                End If

            Case Else


                'einmalig 
                Sensor_suchen = New frm_Sensor_suchen
                Empfang.Length = 0
                Sensor_suchen.ShowDialog() 'Modal
                ' Both failure results lead to the same question: retry with broadcast (OK), or
                ' continue without a sensor.
                If Sensor_suchen.Ergebnis = enum_SensorSuchenErgebnis.KeineAntwort Or Sensor_suchen.Ergebnis = enum_SensorSuchenErgebnis.Abgebrochen Then
                    Dim Messagebox As New frm_ErweiterteMessagebox
                    Messagebox.Text = mod_Haupt.Sprache(242)
                    Messagebox.Label1.Text = mod_Haupt.Sprache(88) & vbNewLine & mod_Haupt.Sprache(238)
                    Messagebox.btn_OK.Text = mod_Haupt.Sprache(239)
                    Messagebox.btn_Abbrechen.Text = mod_Haupt.Sprache(260)
                    If Messagebox.ShowDialog = Windows.Forms.DialogResult.OK Then  'broadcast aktivieren
                        ' KurzfristigBroadcast is true only while the second search dialog runs
                        ' and is reset after it whatever the outcome.
                        KurzfristigBroadcast = True
                        Sensor_suchen = New frm_Sensor_suchen
                        Empfang.Length = 0
                        Sensor_suchen.ShowDialog() 'Modal
                        If Sensor_suchen.Ergebnis = enum_SensorSuchenErgebnis.KonfigWurdeEmpfangen Or Sensor_suchen.Ergebnis = enum_SensorSuchenErgebnis.NeuerSensor Then  'alles ok
                            Dim Messagebox2 As New frm_ErweiterteMessagebox
                            Messagebox2.Text = mod_Haupt.Sprache(246)
                            Messagebox2.Label1.Text = mod_Haupt.Sprache(243) & vbNewLine & mod_Haupt.Sprache(244)
                            Messagebox2.btn_OK.Text = mod_Haupt.Sprache(245)
                            Messagebox2.btn_Abbrechen.Text = mod_Haupt.Sprache(240)
                            ' Accepting stores addressing 35 in the settings, so later starts take
                            ' the single-search path. Declining rewrites the result to
                            ' Abgebrochen, which sends SensorFestlegen into the manual sensor
                            ' choice even though a sensor answered.
                            If Messagebox2.ShowDialog = Windows.Forms.DialogResult.OK Then  'acceptieren
                                Programmeinstellungen.Sensoradressierung = 35
                                cls_Programmeinstellungen.Einstellung_speichern("Sensoradressierung", Programmeinstellungen.Sensoradressierung)
                            Else
                                Sensor_suchen.Ergebnis = enum_SensorSuchenErgebnis.Abgebrochen
                            End If
                        ElseIf Sensor_suchen.Ergebnis = enum_SensorSuchenErgebnis.Abgebrochen Or Sensor_suchen.Ergebnis = enum_SensorSuchenErgebnis.KeineAntwort Then
                            ' A broadcast search that also fails switches to offline mode and says
                            ' so with message 83. If the program was already offline, only message
                            ' 88 is shown.
                            If mod_Haupt.Offlinebetrieb Then
                                MsgBox(Sprache(88))
                            Else
                                mod_Haupt.Offlinebetrieb = True
                                MsgBox(mod_Haupt.Sprache(83))
                            End If
                        End If
                        KurzfristigBroadcast = False
                    Else
                        ' When the broadcast retry is declined, the result of the first search is
                        ' returned unchanged. Offline mode is switched on here only if it was not
                        ' already on.
                        If Offlinebetrieb Then Return Sensor_suchen.Ergebnis
                        Offlinebetrieb = True
                    End If
                End If
        End Select
        ' The result is always taken from the most recently created search dialog, so after a
        ' broadcast retry it is the retry's result, possibly rewritten to Abgebrochen.
        Return Sensor_suchen.Ergebnis
    End Function

    ''' <summary>
    ''' The previous sensor id is remembered before the dialog opens. On OK the chosen id is stored
    ''' and True is returned. On cancel the stored id is left untouched and False is returned,
    ''' unless no id was ever set (-1), in which case the program ends.
    ''' </summary>
    Private Function SensorWählen() As Boolean
        Dim SensorZuVergleich As Integer = Programmeinstellungen.Sensorkennzahl

        Dim Sensor_wählen As New frm_Sensor_Wählen
        Sensor_wählen.Initialisierung()

        If Sensor_wählen.ShowDialog = Windows.Forms.DialogResult.OK Then
            Programmeinstellungen.Sensorkennzahl = Sensor_wählen.AusgewählterSensor
            Return True
        Else
            If SensorZuVergleich = -1 Then  'noch kein Sensor wurde gewählt
                End
            Else
                Return False
            End If
        End If
    End Function
#End Region

#Region "Sensor darstellen"

    ''' <summary>
    ''' Writes one value per line in the same order as the five caption lines set in
    ''' Sprache_zuweisen, then adapts the unit label and the switch point limits to the current
    ''' sensor.
    ''' </summary>
    Private Sub Sensoreigenschaften_darstellen()
        'Sensoreigenschaften anzeigen

        lbl_Sensordaten.Text = Sensor.MinRange & "mm" & vbNewLine
        lbl_Sensordaten.Text &= Sensor.MaxRange & "mm" & vbNewLine
        lbl_Sensordaten.Text &= Sensor.Typ & vbNewLine
        lbl_Sensordaten.Text &= "RS" & Sensor.Interface_ & vbNewLine
        lbl_Sensordaten.Text &= Sensor.Frequenz & "kHz"

        ' Only value 1 gives "V"; 2 and any other value show "mA".
        If Sensor.Analogausgang_Spannung_oder_Strom = 1 Then
            lbl_V_oder_mA.Text = "V"
        Else
            lbl_V_oder_mA.Text = "mA"
        End If

        ' Switch point positions range from the sensor's minimum range to 120 % of its maximum
        ' range. For example, MaxRange 1000 gives a maximum of 1200 for both the slider and the
        ' number box; the number box value is explicitly converted with CInt.
        Schaltpunkt1.tb_Position.Minimum = Sensor.MinRange
        Schaltpunkt1.nud_Position.Minimum = Sensor.MinRange
        Schaltpunkt1.tb_Position.Maximum = Sensor.MaxRange * 1.2
        Schaltpunkt1.nud_Position.Maximum = CInt(Sensor.MaxRange * 1.2)

        Schaltpunkt2.tb_Position.Minimum = Sensor.MinRange
        Schaltpunkt2.nud_Position.Minimum = Sensor.MinRange
        Schaltpunkt2.tb_Position.Maximum = Sensor.MaxRange * 1.2
        Schaltpunkt2.nud_Position.Maximum = CInt(Sensor.MaxRange * 1.2)

        ' The hold mode entry in the direct window is shown only for sensors flagged IstNeuer.
        lbl_Direktfenster_Holdbetrieb.Visible = Sensor.IstNeuer
        lbl_Direktfenster_Holdbetrieb_Befehlssyntax.Visible = Sensor.IstNeuer
    End Sub


#End Region

#Region "aktivieren oder deaktivieren"
    Private Sub btn_Programmieren_aktivieren_oder_deaktivieren()
        ' The program button is enabled only when at least one setting differs and the program is
        ' not offline; either condition alone disables it.
        tsb_SensorkonfigurationProgrammieren.Enabled = Sensorkonfiguration.ist_keine_Einstellung_geändert_worden = False And Offlinebetrieb = False
    End Sub
#End Region

#Region "Sensorkonfiguration programmieren"

    ''' <summary>
    ''' The wait window is shown only when HLD is False, which is also the only case in which
    ''' SensorkonfigurationProgrammieren closes it again. It is shown first and then centred over
    ''' the main form. For example, a form 800 wide at Left 100 with the 250-wide window gives Left
    ''' = 275 + 100 = 375. Refresh paints it at once, before the timer takes over.
    ''' </summary>
    Private Sub SensorkonfigurationProgrammierenVorbereiten()
        BitteWartenHauptformularweit = New frm_BitteWarten
        If Sensorkonfiguration.HLD = False Then
            BitteWartenHauptformularweit.Text = mod_Haupt.Sprache(271)
            BitteWartenHauptformularweit.Label1.Text = mod_Haupt.Sprache(267)
            BitteWartenHauptformularweit.Width = 250
            BitteWartenHauptformularweit.Show()
            BitteWartenHauptformularweit.Left = CInt((Me.Width - BitteWartenHauptformularweit.Width) / 2) + Me.Left
            BitteWartenHauptformularweit.Top = CInt((Me.Height - BitteWartenHauptformularweit.Height) / 2) + Me.Top
            BitteWartenHauptformularweit.Refresh()
        End If
        tim_ProgrammierenErlauben.Start()
    End Sub

    Private Sub tim_ProgrammierenErlauben_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tim_ProgrammierenErlauben.Tick
        ' The timer keeps polling until every queued command in Befehlsliste has been sent, then
        ' stops itself so programming starts only once. With HLD False the second timer adds one
        ' more interval before writing; with HLD True writing starts right away.
        If Befehlsliste.Count = 0 Then
            tim_ProgrammierenErlauben.Stop()
            If Sensorkonfiguration.HLD = False Then
                tim_ProgrammierenErlauben2.Start()
            Else
                SensorkonfigurationProgrammieren()
            End If
        End If
    End Sub

    Private Sub tim_ProgrammierenErlauben2_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tim_ProgrammierenErlauben2.Tick
        ' The second timer is stopped before writing, so it triggers programming exactly once per
        ' start.
        tim_ProgrammierenErlauben2.Stop()
        SensorkonfigurationProgrammieren()
    End Sub

    Private Sub SensorkonfigurationProgrammieren()

        'Programmieren der Sensorkonfiguration
        cls_Sensor.ArbeitsspeicherDesSensorsInEEPROMSchreiben()

        ' After writing, the button stays disabled until
        ' btn_Programmieren_aktivieren_oder_deaktivieren enables it again, which happens only once
        ' a setting has changed and the program is online.
        tsb_SensorkonfigurationProgrammieren.Enabled = False

        If Sensorkonfiguration.HLD = False Then BitteWartenHauptformularweit.Close()

    End Sub

#End Region


End Class
