' Turns user edits on the main form into single-letter sensor commands and sends them through a
' throttled queue on the serial port `sp`. Each configuration handler updates a field of
' `Sensorkonfiguration` and passes a letter plus its value to `Schreiben`. `Schreiben` queues the
' text in `Befehlsliste`, keeps only the newest command per letter, and sends at most one entry
' through `SchreibenWirklich`. It then closes the `DarfInSensorGeschriebenWerden` gate until the
' timer tick reopens it and calls `Schreiben("")` to send the next entry. The toolbar handlers
' cover sensor search, language, factory reset, offline mode, file save and load, and addressing;
' they share the queue, `Programmeinstellungen` and the two configuration copies.
Partial Public Class frm_Hauptformular
    Inherits System.Windows.Forms.Form

#Region "programmierbare Sensorkonfiguration"
#Region "Sensorkonfiguration programmieren   Programmierfeld für den UDS-T 4N"
#Region "erweiterte Sensorkonfiguration"
    ''' <summary>
    ''' The value is kept as a byte and sent as "Y" plus its decimal text, so a value of 12 is sent
    ''' as "Y12".
    ''' </summary>
    Private Sub nud_Steigungsabgleich_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_Steigungsabgleich.ValueChanged
        Sensorkonfiguration.Steigungsabgleich = CByte(nud_Steigungsabgleich.Value)
        Schreiben("Y" & CStr(Sensorkonfiguration.Steigungsabgleich))
    End Sub
    ''' <summary>
    ''' The address is not stored here; `SchreibenWirklich` updates `Sensorkonfiguration.Adresse`
    ''' and the addressing only after the "A" command has been written. For example, a value of 5 is
    ''' sent as "A5".
    ''' </summary>
    Private Sub nud_Sensoradresse_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_Sensoradresse.ValueChanged
        Schreiben("A" & CStr(CByte(nud_Sensoradresse.Value)))
    End Sub
    Private Sub nud_Sensoradresse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_Sensoradresse.Click
    End Sub
    ''' <summary>
    ''' Only the window width is changed, but "C" carries the whole `Zykluszeit_und_Fenster`
    ''' register, so the cycle time bits are sent again together with it.
    ''' </summary>
    Private Sub cb_Fensterbreite_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_Fensterbreite.SelectedIndexChanged
        Sensorkonfiguration.Fensterbreite = CByte(cb_Fensterbreite.SelectedItem)
        Schreiben("C" & HexByteString_zu_Wert(Bitarray_zu_HexByteString(Sensorkonfiguration.Zykluszeit_und_Fenster)))
    End Sub
    ''' <summary>
    ''' The engage counter, disengage counter ("T") and over-range counter ("R") below follow the
    ''' same pattern: store a byte, then send the letter plus its decimal value.
    ''' </summary>
    Private Sub nud_Einrastzähler_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nud_Einrastzähler.ValueChanged
        Sensorkonfiguration.Einrastzähler = CByte(nud_Einrastzähler.Value)
        Schreiben("E" & CStr(Sensorkonfiguration.Einrastzähler))
    End Sub
    Private Sub nud_Ausrastzähler_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_Ausrastzähler.ValueChanged
        Sensorkonfiguration.Ausrastzähler = CByte(nud_Ausrastzähler.Value)
        Schreiben("T" & CStr(Sensorkonfiguration.Ausrastzähler))
    End Sub
    Private Sub nud_Over_Range_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_Over_Range.ValueChanged
        Sensorkonfiguration.Over_Range_Zähler = CByte(nud_Over_Range.Value)
        Schreiben("R" & CStr(Sensorkonfiguration.Over_Range_Zähler))
    End Sub
    Private Sub cb_erweiterte_Sensorkonfiguration_Zahlensystem_der_Entfernungsausgabe_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb_erweiterte_Sensorkonfiguration_Zahlensystem_der_Entfernungsausgabe.SelectedIndexChanged
        ' Any index other than 0 or 1 leaves the flag unchanged, but the "M" command is still
        ' queued.
        Select Case cb_erweiterte_Sensorkonfiguration_Zahlensystem_der_Entfernungsausgabe.SelectedIndex
            Case 0 : Sensorkonfiguration.Ausgabeart_am_seriellen_Port = True  'Dezimalausgabe gewählt
            Case 1 : Sensorkonfiguration.Ausgabeart_am_seriellen_Port = False   'Hexadezimalausgabe gewählt
        End Select
        ' The complete `Moderegister1` is sent, so this command shares the letter "M" with the
        ' averaging and serial-output handlers. Because each "M" carries the full register,
        ' dropping an older pending "M" in `BefehlslisteBereinigen` loses nothing.
        Schreiben("M" & HexByteString_zu_Wert(Bitarray_zu_HexByteString(Sensorkonfiguration.Moderegister1)))
        ' Redisplays the current slider distance in the chosen number base, padded to four
        ' characters. For example, 300 becomes "0300" in decimal, and Hex(300) = "12C" becomes
        ' "012C".
        If cb_erweiterte_Sensorkonfiguration_Zahlensystem_der_Entfernungsausgabe.SelectedIndex = 0 Then 'Dezimalausgabe gewählt
            sp_Datenempfang_Weiterbehandlung(tb_Entfernung.Value.ToString.PadLeft(4, "0"c))
        Else
            sp_Datenempfang_Weiterbehandlung(Hex(tb_Entfernung.Value).PadLeft(4, "0"c))
        End If
    End Sub
    Private Sub cb_Mittelwertbildung_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_Mittelwertbildung.CheckedChanged
        ' The checkbox means averaging is on, while the flag means averaging is off, hence the
        ' inversion.
        Sensorkonfiguration.Mittelwertbildung_ausschalten = Not cb_Mittelwertbildung.Checked
        Schreiben("M" & HexByteString_zu_Wert(Bitarray_zu_HexByteString(Sensorkonfiguration.Moderegister1)))
    End Sub
    Private Sub cb_serielle_Ausgabe_aus_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_serielle_Ausgabe_aus.CheckedChanged
        Sensorkonfiguration.serielle_Ausgabe_abschalten = cb_serielle_Ausgabe_aus.Checked
        Schreiben("M" & HexByteString_zu_Wert(Bitarray_zu_HexByteString(Sensorkonfiguration.Moderegister1)))
    End Sub
    Private Sub cb_lebenderAnalogausgang_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_lebenderAnalogausgang.CheckedChanged
        Sensorkonfiguration.lebender_Nullpunkt = cb_lebenderAnalogausgang.Checked
        ' The live zero bit lives in `Moderegister2`, which has its own letter "N" and so does not
        ' replace a pending "M".
        Schreiben("N" & HexByteString_zu_Wert(Bitarray_zu_HexByteString(Sensorkonfiguration.Moderegister2)))
    End Sub
#End Region
#End Region
#End Region
#Region "Menüband"
    Private Sub tsb_SensorSuchen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsb_SensorSuchen.Click
        ' Sensor output is switched off, and queued window messages are processed, before
        ' `SensorFestlegen` starts the search.
        If tsb_Sensorausgabe.Checked Then tsb_Sensorausgabe.Checked = False
        Application.DoEvents()
        SensorFestlegen()
    End Sub
    ''' <summary>
    ''' All three language items share this handler. Clearing all three and then checking the sender
    ''' leaves exactly one checked, and the sender's `Tag` holds the language column index.
    ''' </summary>
    Private Sub SpracheUmschalten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsb_Sprache_Deutsch.Click, tsb_Sprache_English.Click, tsb_Sprache_Francais.Click
        tsb_Sprache_Deutsch.Checked = False
        tsb_Sprache_English.Checked = False
        tsb_Sprache_Francais.Checked = False
        CType(sender, ToolStripMenuItem).Checked = True
        Programmeinstellungen.mySprache = CInt(CType(sender, ToolStripMenuItem).Tag)
        Sprache = gesamte_Sprachdatei.Spalte(Programmeinstellungen.mySprache)
        Sprache_zuweisen()
        cls_Programmeinstellungen.Einstellung_speichern("Sprache", Programmeinstellungen.mySprache.ToString)

        ' The label and slider are placed relative to the toolbar's right edge, so they are laid
        ' out again after the texts change.
        OfflinebetriebEntfernungsschaltflächenPositionieren()
    End Sub
    Private Sub tsb_SensorInitialisieren_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsb_SensorInitialisieren.Click
        ' Nothing happens on No. On Yes, a wait window is shown while the reset runs.
        Select Case MsgBox(Sprache(194), MsgBoxStyle.YesNo)      '"Soll die Sensoradresse wirklich auf den Standardwert zurückgesetzt werden?"
            Case MsgBoxResult.Yes  'user chose Yes.
                Dim frm_BW As New frm_BitteWarten
                frm_BW.Text = Sprache(56)                       '"Bitte warten"
                frm_BW.Label1.Text = Sprache(267)               '"Die ID und Laserkorrekturdaten werden in den Sensor geschrieben!"
                frm_BW.Show()
                ' Centres the wait window over the main form: with Left 100 and Width 1000 for the
                ' main form and Width 400 for the wait window, Left = (1000 − 400) / 2 + 100 =
                ' 400.
                frm_BW.Left = CInt((Me.Width - frm_BW.Width) / 2) + Me.Left
                frm_BW.Top = CInt((Me.Height - frm_BW.Height) / 2) + Me.Top
                frm_BW.Refresh()
                tsb_Sensorausgabe.Checked = False

                ' The reset is done only when the sensor is on hold; otherwise only the wait
                ' window is opened and closed.
                If Sensorkonfiguration.HLD Then
                    Sensorkonfiguration.AusKonfigurationstring(Sensor.Werkseinstellungen)
                    Sensorkonfiguration_vor_Änderungen.AusKonfigurationstring(Sensor.Werkseinstellungen)
                    ' `HLD` is set to True again after loading the factory string, so both copies
                    ' keep the hold state this branch was entered with.
                    Sensorkonfiguration.HLD = True
                    Sensorkonfiguration_vor_Änderungen.HLD = True
                    Schreiben("A" & CStr(Sensorkonfiguration.Adresse))
                    ' The saved addressing is replaced by the factory address and stored only when
                    ' it differs from &H23.
                    If Programmeinstellungen IsNot Nothing AndAlso Programmeinstellungen.Sensoradressierung <> &H23 Then
                        'war beim letzten Programmende eine Adressierung festgelegt?
                        Programmeinstellungen.Sensoradressierung = Sensorkonfiguration.Adresse
                        cls_Programmeinstellungen.Einstellung_speichern("Sensoradressierung", CStr(Programmeinstellungen.Sensoradressierung))
                        HauptformularTitelSetzen(sp)
                    End If
                    ' Both copies hold the factory values at this point, and the wait window is
                    ' closed afterwards whichever branch ran.
                    Sensorkonfiguration.InArbeitsspeicherDesSensorsSchreiben(Sensorkonfiguration_vor_Änderungen)
                    Sensorkonfiguration_darstellen(False)
                    SensorkonfigurationProgrammierenVorbereiten()
                    tsb_Sensorausgabe.Checked = True
                End If
                frm_BW.Close()
        End Select
    End Sub
    Private Sub tp_Testfenster_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tp_Testfenster.Resize
        TestfensterSchriftgrößenAnpassen()
    End Sub
    Private Sub tim_COMPortSchließenUndProgrammBeenden_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tim_COMPortSchließenBeimProgrammBeenden.Tick
        ' Stopping first makes the timer fire once. Any error while closing the port is ignored.
        tim_COMPortSchließenBeimProgrammBeenden.Stop()
        Try
            sp.Close()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub tsb_SensorkonfigurationProgrammieren_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsb_SensorkonfigurationProgrammieren.Click
        SensorkonfigurationProgrammierenVorbereiten()
    End Sub
    Private Sub tsb_Offlinebetrieb_SensorWählen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsb_Offlinebetrieb_SensorWählen.Click
        If SensorWählen() Then
            ' Loading the same factory string into both copies leaves no pending differences for
            ' the newly chosen sensor.
            Sensorkonfiguration.AusKonfigurationstring(Sensor.Werkseinstellungen)
            Sensorkonfiguration_vor_Änderungen.AusKonfigurationstring(Sensor.Werkseinstellungen)
            HauptformularTitelSetzen(sp)
            WeiterbehandlungNachFestgelegtemSensor()
        End If
    End Sub
    Private Sub tsb_SensorkonfigurationInDateiSpeichern_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsb_SensorkonfigurationInDateiSpeichern.Click
        Dim saveDateiDialog As New SaveFileDialog
        With saveDateiDialog
            .Title = Sprache(84)             '"Datei für die Speicherung der Sensorkonfiguration"
            .CheckPathExists = True
            ' The dialog filter pairs the localized description with the *.T4N pattern. The
            ' configuration is written only when the user confirms with OK.
            .Filter = Sprache(85) & "|*.T4N"   '"Sensorkonfiguration|*.T4N"
            .OverwritePrompt = True
            .ShowHelp = False
            .ValidateNames = True
        End With
        If saveDateiDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            Sensorkonfiguration.als_Befehlsliste_speichern(saveDateiDialog.FileName)
        End If
    End Sub
    Private Sub tsb_SensorkonfigurationAusDateiLaden_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsb_SensorkonfigurationAusDateiLaden.Click
        Dim openDateiDialog As New OpenFileDialog
        With openDateiDialog
            .Title = Sprache(84)             '"Datei für die Speicherung der Sensorkonfiguration"
            .CheckPathExists = True
            .Filter = Sprache(85) & "|*.T4N"   '"Sensorkonfiguration|*.T4N"
            .ShowHelp = False
            .ValidateNames = True
        End With
        If openDateiDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' After loading, the display is refreshed, sensor output is enabled only if the loaded
            ' configuration is not on hold, and the program button is updated.
            Sensorkonfiguration.AusBefehlslistendatei(openDateiDialog.FileName)
            Sensorkonfiguration_darstellen(True)
            tsb_Sensorausgabe.Checked = Not Sensorkonfiguration.HLD
            btn_Programmieren_aktivieren_oder_deaktivieren()
        End If
    End Sub
    Private Sub tsmiBeenden_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmi_Beenden.Click
        Programmende()
    End Sub
    Private Sub tp_TabpagesAußerTestfenster_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tp_erweiterte_Sensorkonfiguration.Enter, tp_EinstellungDerAusgänge.Enter, tp_Hilfe.Enter, tp_Messwerte_speichern.Enter, tp_Direktfenster.Enter
        ' The `Static` flag persists across calls and is shared by all five tabs, so the direct
        ' window output is cleared only on the first entry into any of them.
        Static Direktfenster_bereits_geleert As Boolean
        If Not Direktfenster_bereits_geleert Then
            txt_Direktfenster_Ausgabe.Clear()
            Direktfenster_bereits_geleert = True
        End If
        ' A value of -1 means no size was saved before maximizing. Otherwise the normal state,
        ' position and width are restored once, and the value is reset to -1.
        If FensterbreiteVorMaximieren <> -1 Then
            Me.MaximumSize = New Size(1024, 480)
            Me.WindowState = FormWindowState.Normal
            Me.Left = FensterpositionVorMaximieren.X
            Me.Top = FensterpositionVorMaximieren.Y
            Me.Width = FensterbreiteVorMaximieren
            FensterbreiteVorMaximieren = -1
        End If
    End Sub
    Private Sub tsb_OfflinebetriebEinschalten_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsb_OfflinebetriebEinschalten.Click
        ' When the button reads checked after the click, the sensor is detached, unless
        ' `AktionenBeiSensorAbtrennen` returns "Abbruch". When it reads unchecked, the sensor is
        ' searched again as in `tsb_SensorSuchen_Click`.
        If tsb_OfflinebetriebEinschalten.Checked Then
            If AktionenBeiSensorAbtrennen(Sprache(193), True) = "Abbruch" Then
                Exit Sub
            End If
            Offlinebetrieb_umschalten()
            Sensorkonfiguration_darstellen(False)
            If tsb_Sensorausgabe.Checked Then tsb_Sensorausgabe.Checked = False
        Else
            If tsb_Sensorausgabe.Checked Then tsb_Sensorausgabe.Checked = False
            Application.DoEvents()
            SensorFestlegen()
        End If
    End Sub
    Private Sub OfflinebetriebEntfernungsschaltflächenPositionieren()
        lbl_Entfernung_angeben.Left = ts_Hauptmenü.Right + 3
        tb_Entfernung.Left = lbl_Entfernung_angeben.Right + 3
        ' The slider fills the rest of the form minus 15 pixels: with a form width of 1000 and a
        ' slider Left of 600, the width is 385.
        tb_Entfernung.Width = Me.Width - tb_Entfernung.Left - 15
    End Sub
    Private Sub tsmi_SensoradressierungÄndern_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmi_SensoradressierungÄndern.Click
        ' Only when online must the sensor be detached first; "Abbruch" cancels before the dialog
        ' opens.
        If Not Offlinebetrieb Then
            If AktionenBeiSensorAbtrennen(Sprache(79), False) = "Abbruch" Then
                Exit Sub
            End If
        End If
        Dim f As New frm_SensoradressierungÄndern
        ' On OK, the current `Sensoradressierung` is saved and, when online, the sensor is
        ' searched again under it. The dialog is disposed whatever the result.
        If f.ShowDialog = Windows.Forms.DialogResult.OK Then
            cls_Programmeinstellungen.Einstellung_speichern("Sensoradressierung", CStr(Programmeinstellungen.Sensoradressierung))
            If Offlinebetrieb = False Then
                If tsb_Sensorausgabe.Checked Then tsb_Sensorausgabe.Checked = False
                Application.DoEvents()
                SensorFestlegen()
            End If
        End If
        f.Dispose()
    End Sub
    Private Sub tsb_Autoentfernung_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsb_Autoentfernung.CheckedChanged
        ' The timer follows the button, and the caption shows whether auto distance is running.
        tim_Autoentfernung.Enabled = tsb_Autoentfernung.Checked
        If tsb_Autoentfernung.Checked Then
            tsb_Autoentfernung.Text = Sprache(204) & " " & Sprache(72)    '"Autoentfernung" "laufend"
        Else
            tsb_Autoentfernung.Text = Sprache(204) & " " & Sprache(76)    '"Autoentfernung"  "nicht laufend"
        End If
    End Sub
    Private Sub tb_Entfernung_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_Entfernung.Scroll
        ' Moving the slider by hand stops auto distance.
        If tsb_Autoentfernung.Checked Then tsb_Autoentfernung.Checked = False
    End Sub
#End Region
#Region "Direktfenster"
    Private Sub tsb_Direktfenster_TemperaturregisterAusgeben_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsb_Direktfenster_TemperaturregisterAusgeben.Click
        ' "Z" goes through the same queue as every other command.
        Schreiben("Z")
    End Sub

#End Region
#Region "programmierbare Sensorkonfiguration"
    '
    ' nachfolgend werden alle Befehle gesammelt, bevor sie dann einzeln an
    'Den Sensor gesendet werden. Befehlsliste vor dem Schreiben bereinigen !
    '
    Friend Sub Schreiben(ByVal Text As String)
        ' In offline mode, or when sending changes is switched off, the text is dropped rather
        ' than kept for later.
        If Offlinebetrieb Then Exit Sub     ' weder Lesen noch Schreiben und im Arbeitsspeicher des Rechners anpassen
        If Not ÄnderungenAnSensorSenden Then Exit Sub
        ' Empty text is never queued, which lets the timer call `Schreiben("")` only to send what
        ' is waiting. It also guarantees that every entry has a first character for
        ' `BefehlslisteBereinigen`.
        If Text IsNot Nothing AndAlso Text <> "" Then
            Befehlsliste.Add(Text)
        End If
        ' A call made while a send is in progress only queues its text; a later call or timer tick
        ' sends it.
        If IstGeradeAmSenden Then Exit Sub
        IstGeradeAmSenden = True
        BefehlslisteBereinigen()
        ' The gate allows one command per timer period, and the command at index 0 is the oldest
        ' one kept.
        If Befehlsliste.Count > 0 And DarfInSensorGeschriebenWerden Then
            DarfInSensorGeschriebenWerden = False
            If Sensorkonfiguration.HLD Then
                ' The sensor is already on hold, so the command is sent directly and the next one
                ' waits `PauseZwischenAnSensorSenden`.
                timSchreibenInArbeitsspeicherDesSensorsWiederErlauben.Interval = PauseZwischenAnSensorSenden
                SchreibenWirklich(Befehlsliste(0))
                Befehlsliste.RemoveAt(0)
                btn_Programmieren_aktivieren_oder_deaktivieren()
                IstGeradeAmSenden = False
                timSchreibenInArbeitsspeicherDesSensorsWiederErlauben.Start()
                Exit Sub
            Else
                ' Without hold, each command is wrapped in hold, send, a 200 ms wait and run,
                ' followed by a 1000 ms gap.
                timSchreibenInArbeitsspeicherDesSensorsWiederErlauben.Interval = 1000
                ' If the sensor cannot be put on hold, nothing is sent, the command stays first
                ' in the list and the gate opens again for the next call.
                If Sensorkonfiguration.Sensor_in_Hold_schalten() Then 'Falls Sensor nicht im Hold, dann Sensor auf Hold schalten.
                    SchreibenWirklich(Befehlsliste(0))
                    Befehlsliste.RemoveAt(0)
                    Warten(200)
                    Sensorkonfiguration.Sensor_in_Run_schalten()  'Sensor auf Run schalten
                    btn_Programmieren_aktivieren_oder_deaktivieren()
                    IstGeradeAmSenden = False
                    timSchreibenInArbeitsspeicherDesSensorsWiederErlauben.Start()
                    Exit Sub
                End If
                DarfInSensorGeschriebenWerden = True
            End If
        End If
        ' This is reached when nothing was sent: the list was empty, the gate was closed, or hold
        ' failed.
        IstGeradeAmSenden = False
    End Sub
    Friend Sub SchreibenWirklich(ByVal Text As String)
        ' In debug mode each sent command is put at the top of `TextBox1` with a timestamp, so the
        ' newest entry appears first.
        If debugmode Then
            TextBox1.Text = Date.Now.ToString & "." & Date.Now.Millisecond & " - " & Text & vbCrLf & TextBox1.Text : TextBox1.Refresh()
        End If


        ' A normal frame is "@", the address character from `CHR_CP437`, the command, and a
        ' carriage return. In broadcast mode "#" takes the place of the address character.
        If Not KurzfristigBroadcast Then
            Try
                sp.Write("@" & CHR_CP437(Programmeinstellungen.Sensoradressierung) & Text & Chr(13)) 'schicke Text an den Sensor
                ' After an "A" command, the rest of the text is read as the new address, for
                ' example "A5" gives 5. This lets later commands reach the sensor under its new
                ' address. Any error in writing or converting is ignored.
                If Text.Substring(0, 1) = "A" Then
                    NachSchreibenEinerSensoradressÄnderungDieSensoradressierungAnpassen(CByte(Text.Substring(1, Text.Length - 1)))
                End If
            Catch ex As Exception
            End Try
        Else 'Broadcastbetrieb
            Try
                sp.Write("@" & "#" & Text & Chr(13)) 'schicke Text an den Sensor
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Walks from the newest entry to the oldest and keeps only the newest command for each letter,
    ''' ignoring case. For example, ["Y1", "Y2", "E3"]: E3 is kept, Y2 is kept, and Y1 is removed,
    ''' which leaves ["Y2", "E3"].
    ''' </summary>
    Private Sub BefehlslisteBereinigen()
        SyncLock Me
            Dim i As Integer
            Befehlsbuchstaben.Clear()
            For i = Befehlsliste.Count - 1 To 0 Step -1
                If Befehlsbuchstaben.Contains(Befehlsliste.Item(i).Substring(0, 1).ToUpper) Then
                    Befehlsliste.RemoveAt(i)
                Else
                    Befehlsbuchstaben.Add(Befehlsliste.Item(i).Substring(0, 1).ToUpper)
                End If
            Next
        End SyncLock
    End Sub
    Private Sub NachSchreibenEinerSensoradressÄnderungDieSensoradressierungAnpassen(ByVal NeueAdresse As Byte)
        ' The configuration address is always updated. The saved addressing and the title change
        ' only when the addressing differs from &H23.
        Sensorkonfiguration.Adresse = NeueAdresse
        If Programmeinstellungen IsNot Nothing AndAlso Programmeinstellungen.Sensoradressierung <> &H23 Then 'war beim letzten Programmende eine Adressierung festgelegt?
            Programmeinstellungen.Sensoradressierung = Sensorkonfiguration.Adresse
            cls_Programmeinstellungen.Einstellung_speichern("Sensoradressierung", CStr(Programmeinstellungen.Sensoradressierung))
            HauptformularTitelSetzen(sp)
        End If
    End Sub
    Private Sub timSchreibenInArbeitsspeicherDesSensorsWiederErlauben_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timSchreibenInArbeitsspeicherDesSensorsWiederErlauben.Tick
        ' Stopping first makes each tick a single reopening of the gate. `Schreiben("")` then
        ' sends the next queued command, which restarts the timer, so the queue drains one entry
        ' per period until it is empty.
        timSchreibenInArbeitsspeicherDesSensorsWiederErlauben.Stop()
        DarfInSensorGeschriebenWerden = True
        Schreiben("")
    End Sub

#End Region
#Region "Direktfenster"
    Private Sub tsb_Sensorausgabe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsb_Sensorausgabe.Click
    End Sub

    ''' <summary>
    ''' Delegate type with the same single string parameter as `sp_Datenempfang_Weiterbehandlung`.
    ''' </summary>
    Public Delegate Sub sp_Datenempfang_Weiterbehandlung_Callback(ByVal text As String)
#End Region
End Class
