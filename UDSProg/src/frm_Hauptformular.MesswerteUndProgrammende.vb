' Records each reading in a temporary semicolon-separated file and in a list view, lets the user
' clear that record or move it to a chosen CSV file, and runs the shutdown sequence, which can
' write the sensor's earlier configuration back. The shared writer sw_Messwerte and the file
' TempVz & "Messwerte" are opened lazily by whichever comes first: recording a reading, clearing
' the list, or switching output on. They are closed by saving, clearing or detaching. The output
' button tsb_Sensorausgabe either switches a connected sensor between run and hold, or, in offline
' mode, shows a distance track bar whose value (set by hand or swept by a timer) is sent to
' sp_Datenempfang_Weiterbehandlung as a four-character string. Closing the form goes through
' Programmende, which calls AktionenBeiSensorAbtrennen unless the program is offline.
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Math

Partial Public Class frm_Hauptformular
    Inherits System.Windows.Forms.Form

    Private Sub Messwert_in_Liste_aufnehmen(ByVal Messwert As String)
        ' A reading is taken only if it is non-empty and either WurdeWasEmpfangen is set or the
        ' program is offline; clearing WurdeWasEmpfangen at the end means each set flag admits one
        ' entry.
        If Not Messwert = "" And (WurdeWasEmpfangen Or Offlinebetrieb) Then
            Dim jetzt As Date = Date.Now
            ' The counter is raised before the check, so the hint appears once, when the count
            ' equals the list's maximum; with a maximum of 1000, the 1000th reading shows it.
            aktuelle_Anzahl_Messwerte += 1
            If aktuelle_Anzahl_Messwerte = lv_Messwerte_speichern_Liste.maximal_erlaubte_Zeilenanzahl Then
                lbl_Messwerte_Hinweis_Icon.Visible = True
                lbl_Messwerte_Hinweis.Visible = True
                lbl_Messwerte_Hinweis_Icon.Image = SystemIcons.Information.ToBitmap
            End If
            ' The file and its five-column header are created on the first reading if no other
            ' handler has opened them yet.
            If sw_Messwerte Is Nothing Then
                sw_Messwerte = File.CreateText(TempVz & "Messwerte")
                sw_Messwerte.WriteLine(Sprache(60) & ";" & Sprache(61) & ";ms;" & Sprache(22) & ";" & Sprache(202))
            End If
            Dim sensorausgabemodus As String = ""
            ' Ausgabeart_am_seriellen_Port False is labelled "HEX" and True "BCD"; the label is
            ' stored with every row.
            Select Case Sensorkonfiguration.Ausgabeart_am_seriellen_Port
                Case False
                    sensorausgabemodus = "HEX"
                Case True
                    sensorausgabemodus = "BCD"
            End Select
            ' The file check runs on every reading, so creating or deleting "debug" next to the
            ' program takes effect at once. Debug rows carry two extra columns that the header
            ' does not name.
            If File.Exists(App_Path() & "\debug") Then
                ' The milliseconds get their own column because Date.ToString leaves them out.
                ' Trim("$"c) strips dollar signs at both ends, so "$0123$" is stored as "0123".
                sw_Messwerte.WriteLine(aktuelle_Anzahl_Messwerte & ";" & jetzt.ToString & ";" & jetzt.Millisecond & ";" & Messwert.Trim("$"c) & ";" & sensorausgabemodus & ";" & Speicherauslastung() & ";" & Prozessorauslastung())
            Else
                sw_Messwerte.WriteLine(aktuelle_Anzahl_Messwerte & ";" & jetzt.ToString & ";" & jetzt.Millisecond & ";" & Messwert.Trim("$"c) & ";" & sensorausgabemodus)
            End If
            ' The list row holds the same five values as the non-debug file row, so the list and
            ' the file stay in step.
            lv_Messwerte_speichern_Liste.ListViewItem_hinzufügen(New ListViewItem({aktuelle_Anzahl_Messwerte.ToString, jetzt.ToString, jetzt.Millisecond, Messwert.Trim("$"c), sensorausgabemodus}))
            WurdeWasEmpfangen = False
        End If
    End Sub

    ''' <summary>
    ''' One handler serves all three spinners, and the interval is always rebuilt from all three
    ''' values.
    ''' </summary>
    Private Sub nud_Messwerte_speichern_Intervall_Stunden_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_Messwerte_speichern_Intervall_Stunden.ValueChanged, nud_Messwerte_speichern_Intervall_Minuten.ValueChanged, nud_Messwerte_speichern_Intervall_Sekunden.ValueChanged
        ' ProgrammGeladen is set by the one-shot alignment timer, so values loaded during start-up
        ' do not start or stop the timer.
        If ProgrammGeladen = True Then
            ' An interval of zero means real-time mode: the periodic timer is stopped, and the
            ' list view is told the mode as well.
            If nud_Messwerte_speichern_Intervall_Stunden.Value = 0 And nud_Messwerte_speichern_Intervall_Minuten.Value = 0 And nud_Messwerte_speichern_Intervall_Sekunden.Value = 0 Then
                tim_Messwerte_speichern.Stop()
                ist_Realzeitmodus = True
                lv_Messwerte_speichern_Liste.ist_Realzeitmodus = True
            Else
                ist_Realzeitmodus = False
                lv_Messwerte_speichern_Liste.ist_Realzeitmodus = False
                ' Hours, minutes and seconds are added up and turned into milliseconds; 1 h 2 min
                ' 5 s gives 3725 s and an Interval of 3,725,000.
                tim_Messwerte_speichern.Interval = Convert.ToInt32(nud_Messwerte_speichern_Intervall_Stunden.Value * 3600 + nud_Messwerte_speichern_Intervall_Minuten.Value * 60 + nud_Messwerte_speichern_Intervall_Sekunden.Value) * 1000
                tim_Messwerte_speichern.Start()
            End If
        End If
    End Sub

    Private Sub btn_Messwerte_speichern_Liste_leeren_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Messwerte_speichern_Liste_leeren.Click
        ' The writer must be closed before the file can be deleted and recreated.
        If Not sw_Messwerte Is Nothing Then
            sw_Messwerte.Close()
        End If
        If File.Exists(TempVz & "Messwerte") Then
            File.Delete(TempVz & "Messwerte")
        End If
        ' Both the list view's own row store Zeilen and its displayed Items are cleared, so
        ' neither keeps old rows.
        lv_Messwerte_speichern_Liste.Zeilen.Clear()
        lv_Messwerte_speichern_Liste.Items.Clear()
        sw_Messwerte = File.CreateText(TempVz & "Messwerte")
        sw_Messwerte.WriteLine(Sprache(60) & ";" & Sprache(61) & ";ms;" & Sprache(22) & ";" & Sprache(202))
        ' Resetting the counter makes the next reading number 1 again and lets the maximum-row
        ' hint fire again.
        aktuelle_Anzahl_Messwerte = 0
    End Sub

    Private Sub btn_Messwerte_speichern_Liste_speichern_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Messwerte_speichern_Liste_speichern.Click
        ' Switching output off here raises the button's CheckedChanged handler when its state
        ' changes, so no reading is added while the file is being moved.
        tsb_Sensorausgabe.Checked = False
        Dim dlg_SaveDateiname As New SaveFileDialog()
        With dlg_SaveDateiname
            .Title = Sprache(86)
            .CheckPathExists = True
            .Filter = "CSV|*.csv"
            .OverwritePrompt = True
            .ShowHelp = False
            .ValidateNames = True
        End With
        If dlg_SaveDateiname.ShowDialog() = DialogResult.OK Then
            ' The writer is closed so the temporary file can be moved. Before the first reading,
            ' or after an earlier save, the file holds only the header.
            If sw_Messwerte Is Nothing OrElse Not File.Exists(TempVz & "Messwerte") Then
                sw_Messwerte = File.CreateText(TempVz & "Messwerte")
                sw_Messwerte.WriteLine(Sprache(60) & ";" & Sprache(61) & ";ms;" & Sprache(22) & ";" & Sprache(202))
            End If
            ' Flushing and closing release the file so File.Move can take it; afterwards
            ' sw_Messwerte still refers to the closed writer.
            sw_Messwerte.Flush()
            sw_Messwerte.Close()
            ' File.Move throws if the target exists, so a file the user agreed to overwrite is
            ' deleted first.
            If File.Exists(dlg_SaveDateiname.FileName) Then
                File.Delete(dlg_SaveDateiname.FileName)
            End If
            File.Move(TempVz & "Messwerte", dlg_SaveDateiname.FileName)
        End If
    End Sub

    Private Sub frm_Hauptformular_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Programmende ends the process itself when closing may go ahead, so only the "nicht
        ' beenden" result ever reaches this handler, and it cancels the close.
        e.Cancel = (Programmende() = "nicht beenden")
    End Sub

    ''' <summary>
    ''' Returns "Abbruch" when detaching must stop, and Nothing when it has run to the end;
    ''' Programmende passes True for PortSchließen.
    ''' </summary>
    Private Function AktionenBeiSensorAbtrennen(ByVal TitelDerMessagebox As String, ByVal PortSchließen As Boolean) As String
        ' The question is asked only when the configuration differs from the state before changes.
        ' Cancel aborts, No restores the old configuration, and any other answer keeps the current
        ' one.
        If Not Sensorkonfiguration.ist_keine_Einstellung_geändert_worden() Then
            Dim Messageantwort As MsgBoxResult
            Messageantwort = MsgBox(Sprache(87) & vbNewLine & Sprache(195) & vbNewLine & Sprache(196), MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, TitelDerMessagebox)
            If Messageantwort = MsgBoxResult.Cancel Then
                Return "Abbruch"
            End If
            Empfangsmodus = enum_Empfangsmodus.Aus
            If Messageantwort = MsgBoxResult.No Then
                ' The sensor is first addressed with its old address, so the following commands
                ' reach it.
                Schreiben("A" & Sensorkonfiguration_vor_Änderungen.Adresse)
                ' The stored addressing setting is replaced by the old address, and the title
                ' refreshed, unless that setting holds &H23.
                If Not Programmeinstellungen Is Nothing AndAlso Not Programmeinstellungen.Sensoradressierung = &H23 Then
                    Programmeinstellungen.Sensoradressierung = Sensorkonfiguration_vor_Änderungen.Adresse
                    cls_Programmeinstellungen.Einstellung_speichern("Sensoradressierung", Programmeinstellungen.Sensoradressierung)
                    HauptformularTitelSetzen(Me.sp)
                End If
                tsb_Sensorausgabe.Checked = False
                ' Restoring is done only when HLD is set; otherwise detaching is aborted and
                ' nothing is written.
                If Sensorkonfiguration.HLD Then
                    Dim frm_Eigenschaften_vor_Änderungen_Zurückschreiben_Wartebildschirm As New frm_BitteWarten()

                    frm_Eigenschaften_vor_Änderungen_Zurückschreiben_Wartebildschirm.Width = 240
                    frm_Eigenschaften_vor_Änderungen_Zurückschreiben_Wartebildschirm.Text = Sprache(268)
                    frm_Eigenschaften_vor_Änderungen_Zurückschreiben_Wartebildschirm.Label1.Text = Sprache(267)
                    frm_Eigenschaften_vor_Änderungen_Zurückschreiben_Wartebildschirm.Show()
                    ' Centres the wait window over the main form: a form 800 wide at Left 100 and
                    ' a window 240 wide give Left 380.
                    frm_Eigenschaften_vor_Änderungen_Zurückschreiben_Wartebildschirm.Left = CInt((Me.Width - frm_Eigenschaften_vor_Änderungen_Zurückschreiben_Wartebildschirm.Width) / 2) + Me.Left
                    frm_Eigenschaften_vor_Änderungen_Zurückschreiben_Wartebildschirm.Top = CInt((Me.Height - frm_Eigenschaften_vor_Änderungen_Zurückschreiben_Wartebildschirm.Height) / 2) + Me.Top
                    ' Refresh draws the window before the blocking writes below start.
                    frm_Eigenschaften_vor_Änderungen_Zurückschreiben_Wartebildschirm.Refresh()
                    KonfigurationszeichenfolgeAufValiditätPrüfen()
                    'Konfiguration erst als Befehlsliste aufbereiten und diese dann in den Arbeitsspeicher des Sensors schicken:
                    Sensorkonfiguration_vor_Änderungen.als_Befehlsliste()
                    Sensorkonfiguration.als_Befehlsliste()
                    ' The old configuration's commands are written to the sensor's working memory
                    ' with the current configuration passed in. The current configuration is then
                    ' replaced by a clone of the old one, so later change checks see the restored
                    ' state.
                    Sensorkonfiguration_vor_Änderungen.InArbeitsspeicherDesSensorsSchreiben(Sensorkonfiguration)
                    Sensorkonfiguration = Sensorkonfiguration_vor_Änderungen.klonen()
                    'Arbeitsspeicher des Sensors ins EEPROM des Sensors schreiben:
                    cls_Sensor.ArbeitsspeicherDesSensorsInEEPROMSchreiben()
                    frm_Eigenschaften_vor_Änderungen_Zurückschreiben_Wartebildschirm.Close()
                Else
                    Return "Abbruch"
                End If
            End If
        End If
        If Not LetzerVerwendeterPort = "" Then
            ' Stores the port name from its fourth character on, for example "COM12" gives "12".
            ' The name must have at least four characters.
            cls_Programmeinstellungen.Einstellung_speichern("Port", LetzerVerwendeterPort.Substring(3))
        End If
        ' Stopping the timer, closing the writer and deleting the temporary file discard every
        ' reading not saved before.
        tim_Messwerte_speichern.Stop()
        If Not sw_Messwerte Is Nothing Then
            sw_Messwerte.Close()
        End If
        File.Delete(TempVz & "Messwerte")
        Dim MsgboxHold As New frm_ErweiterteMessagebox
        MsgboxHold.Text = TitelDerMessagebox
        MsgboxHold.Label1.Text = Sprache(206)
        MsgboxHold.btn_OK.Text = "Hold"
        MsgboxHold.btn_Abbrechen.Text = "Run"

        ' The dialog buttons are relabelled, so OK switches the sensor to hold and Cancel to run;
        ' any other result switches neither.
        Select Case MsgboxHold.ShowDialog()
            Case DialogResult.OK
                Sensorkonfiguration.Sensor_in_Hold_schalten()
            Case DialogResult.Cancel
                Sensorkonfiguration.Sensor_in_Run_schalten()
        End Select
        ' The working memory is written to EEPROM on every path that gets this far, whether the
        ' sensor is in hold or in run.
        cls_Sensor.ArbeitsspeicherDesSensorsInEEPROMSchreiben()
        ' When the port is to be closed, the program switches to offline mode and stops reception
        ' before a timer closes the port. Warten(200) gives that timer time to act.
        If PortSchließen = True Then
            Offlinebetrieb = True
            Empfangsmodus = enum_Empfangsmodus.Aus
            tim_COMPortSchließenBeimProgrammBeenden.Start()
            Warten(200)
        End If
        Return Nothing
    End Function

    Private Function Programmende() As String
        ' Offline, the process ends at once with no question; otherwise it ends unless detaching
        ' returned "Abbruch".
        If Offlinebetrieb Then
            End
        ElseIf AktionenBeiSensorAbtrennen(Sprache(79), True) <> "Abbruch" Then
            End
        Else
            Return "nicht beenden"
        End If
        Return Nothing
    End Function

    Private Sub tim_Autoentfernung_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tim_Autoentfernung.Tick
        Empfangsmodus = enum_Empfangsmodus.Offlinebetrieb
        ' Sweeps the track bar by 2 per tick and turns round at the range limits; descending from
        ' MinRange + 2, one tick reaches MinRange and the next tick climbs.
        Select Case Offlinebetrieb_Autoentfernung_aufsteigend
            Case False
                tb_Entfernung.Value -= 2
                If tb_Entfernung.Value <= Sensor.MinRange Then
                    Offlinebetrieb_Autoentfernung_aufsteigend = True
                End If
            Case True
                tb_Entfernung.Value += 2
                If tb_Entfernung.Value >= Sensor.MaxRange Then
                    Offlinebetrieb_Autoentfernung_aufsteigend = False
                End If
        End Select
        EntfernungWurdeGeändert()
    End Sub

    Private Sub frm_Hauptformular_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If Me.WindowState = FormWindowState.Maximized Then
            ' When the window is maximized, it is centred vertically on the screen.
            Me.Top = (My.Computer.Screen.Bounds.Height - Me.Height) / 2
        End If
        'lbl_V_oder_mA_auf_Analogausgang ausrichten
        Select Case lbl_V_oder_mA_auf_Analogausgang.Text
            Case "mA"
                ' The unit label moves 1 pixel left for every 200 pixels of width above 640: a
                ' width of 1040 gives 2. CInt rounds half to even, so a width of 740 gives 0.
                lbl_V_oder_mA_auf_Analogausgang.Left = Analogausgang.Left + Analogausgang.Panel2.Left - 5 - CInt((Width - 640) / 200)
            Case "V"
                ' The -5 + 5 cancels out, so "V" sits 5 pixels right of where "mA" would be at the
                ' same width.
                lbl_V_oder_mA_auf_Analogausgang.Left = Analogausgang.Left + Analogausgang.Panel2.Left - 5 + 5 - CInt((Width - 640) / 200)
        End Select
        OfflinebetriebEntfernungsschaltflächenPositionieren()
    End Sub

    Private Sub tb_Entfernung_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_Entfernung.ValueChanged
        EntfernungWurdeGeändert()
    End Sub

    Private Sub EntfernungWurdeGeändert()
        Dim akt_Entfernung As Integer
        ' A distance below MinRange, or below Underrange times ten, is reported as 0; with
        ' Underrange 5, a track-bar value of 45 gives 0.
        If tb_Entfernung.Value < Sensor.MinRange Or tb_Entfernung.Value < (Sensorkonfiguration.Underrange * 10) Then
            akt_Entfernung = 0
        Else
            akt_Entfernung = tb_Entfernung.Value
        End If
        ' Index 0 selects decimal output; any other index selects hexadecimal. Both are padded to
        ' four characters, so 300 becomes "0300" or "012C". PadLeft never shortens longer values.
        If cb_erweiterte_Sensorkonfiguration_Zahlensystem_der_Entfernungsausgabe.SelectedIndex = 0 Then
            sp_Datenempfang_Weiterbehandlung((akt_Entfernung).ToString.PadLeft(4, "0"c))
        Else
            sp_Datenempfang_Weiterbehandlung(Hex(akt_Entfernung).PadLeft(4, "0"c))
        End If
    End Sub

    Private Sub lblAnwenderemail_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblAnwenderemail.LinkClicked

        Try
            ' The label's text is used as the mail address, and any failure to start a mail
            ' handler is reported in a message box.
            System.Diagnostics.Process.Start("mailto:" & CType(sender, LinkLabel).Text)
        Catch ex As System.Exception
            MessageBox.Show("Unable to open link that was clicked.")
        End Try
    End Sub

    Private Sub lblAnwenderinternet_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblAnwenderinternet.LinkClicked

        Try
            Dim targetURL As String = CType(sender, LinkLabel).Text

            If Not targetURL.StartsWith("http://") And Not targetURL.StartsWith("https://") Then
                targetURL = "http://" & targetURL
            End If
            System.Diagnostics.Process.Start(targetURL)
        Catch ex As System.Exception
            MessageBox.Show("Unable to open link that was clicked.")
        End Try
    End Sub

    Private Sub ll_Bedienungsanleitung_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles ll_Bedienungsanleitung_anzeigen.LinkClicked
        Try
            ' The manual's file name is built from the language setting, and a missing file or
            ' viewer is ignored without a message.
            System.Diagnostics.Process.Start(App_Path() & "Manual" & Programmeinstellungen.mySprache & ".pdf")
        Catch ex As System.Exception
        End Try
    End Sub

    Private Sub tp_Testfenster_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles tp_Testfenster.Enter
        ' The position and width are saved before maximizing. A MaximumSize of (0, 0) removes the
        ' size limit, so the window can grow to full screen.
        FensterpositionVorMaximieren = Me.Location
        FensterbreiteVorMaximieren = Me.Width
        Me.MaximumSize = New Size(0, 0)
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
    End Sub

    Private Sub TestfensterSchriftgrößenAnpassen()
        Dim arr_lblAusgabeLabels() As Label = {lbl_Testfenster_Ausgabe_Entfernung_Beschriftung, lbl_Testfenster_Ausgabe_Analog_Beschriftung, lbl_Testfenster_SP1, lbl_Testfenster_Ausgabe_Entfernung, lbl_Testfenster_Ausgabe_Analog, lbl_Testfenster_SP2}
        ' One font size is worked out from the six output labels and then given to every control
        ' in the table.
        Dim MaximaleSchriftgröße As Integer = MaximaleSchriftgrößeMehrererLabels(arr_lblAusgabeLabels)
        ' Each control in tlp_Testfenster is cast to Label, so the table must contain only labels.
        For Each lblLabel As Label In tlp_Testfenster.Controls
            lblLabel.Font = New System.Drawing.Font(lblLabel.Font.FontFamily, MaximaleSchriftgröße)
        Next
    End Sub

    Private Sub tsb_Sensorausgabe_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsb_Sensorausgabe.CheckedChanged
        ' The output is switched only when ValueChanger is Programm or Anwender; in any other case
        ' only the shared steps from tsb_SensorausgabeTextZuweisen on run.
        Select Case tsb_Sensorausgabe.ValueChanger
            Case VerbesserterTSB.enum_TSBValueChanger.Programm, VerbesserterTSB.enum_TSBValueChanger.Anwender
                Select Case Offlinebetrieb
                    Case False
                        If tsb_Sensorausgabe.Checked Then
                            Empfangsmodus = enum_Empfangsmodus.Allgemein
                            Sensorkonfiguration.Sensor_in_Run_schalten()
                            ' The return value of this check is not used here.
                            Sensorkonfiguration.ist_keine_Einstellung_geändert_worden()
                        Else
                            Dim Schalten_Abgeschlossen_Label As New frm_BitteWarten
                            ' The wait window is shown only when HLD is not set; it is closed
                            ' after the hold attempt in either case.
                            If Sensorkonfiguration.HLD = False Then
                                Schalten_Abgeschlossen_Label.Text = Sprache(272)
                                Schalten_Abgeschlossen_Label.Label1.Text = Sprache(267)
                                Schalten_Abgeschlossen_Label.Show()
                                Schalten_Abgeschlossen_Label.Width = 250
                                Schalten_Abgeschlossen_Label.Left = CInt((Me.Width - Schalten_Abgeschlossen_Label.Width) / 2) + Me.Left
                                Schalten_Abgeschlossen_Label.Top = CInt((Me.Height - Schalten_Abgeschlossen_Label.Height) / 2) + Me.Top
                                Schalten_Abgeschlossen_Label.Refresh()
                            End If
                            ' If switching to hold fails, the button is checked again, which runs
                            ' this handler once more. On success the readouts are blanked and -1
                            ' is written to the graphs before they are redrawn.
                            If Sensorkonfiguration.Sensor_in_Hold_schalten() Then
                                lbl_Ausgabe_Entfernung.Text = ""
                                lbl_Ausgabe_Analog.Text = ""
                                Analogausgang.aktuelle_Werte_Modus__Wert = -1
                                Schaltpunkt1.aktuelle_Werte_Modus__Wert = -1
                                Schaltpunkt2.aktuelle_Werte_Modus__Wert = -1
                                Analogausgang.pb_graphische_Darstellung.Refresh()
                                Schaltpunkt1.pb_graphische_Darstellung.Refresh()
                                Schaltpunkt2.pb_graphische_Darstellung.Refresh()
                                lbl_Ausgabe_SP1.BackColor = SystemColors.Control
                                lbl_Ausgabe_SP2.BackColor = SystemColors.Control
                            Else
                                tsb_Sensorausgabe.Checked = True
                            End If
                            Schalten_Abgeschlossen_Label.Close()
                        End If
                    Case True
                        If tsb_Sensorausgabe.Checked Then
                            Empfangsmodus = enum_Empfangsmodus.Offlinebetrieb
                            ' Switching on in offline mode sends the current track-bar distance at
                            ' once, and the sweep timer starts only if auto-distance is selected.
                            EntfernungWurdeGeändert()
                            If tsb_Autoentfernung.Checked Then tim_Autoentfernung.Enabled = True
                            tb_Entfernung.Visible = tsb_Sensorausgabe.Checked
                            lbl_Entfernung_angeben.Visible = tsb_Sensorausgabe.Checked
                            tsb_Autoentfernung.Visible = tsb_Sensorausgabe.Checked
                            OfflinebetriebEntfernungsschaltflächenPositionieren()
                        Else
                            tb_Entfernung.Visible = False
                            lbl_Entfernung_angeben.Visible = False
                            tsb_Autoentfernung.Visible = False
                            tim_Autoentfernung.Stop()
                            Empfangsmodus = enum_Empfangsmodus.Aus
                            lbl_Ausgabe_Entfernung.Text = ""
                            lbl_Ausgabe_Analog.Text = ""
                            Analogausgang.aktuelle_Werte_Modus__Wert = -1
                            Schaltpunkt1.aktuelle_Werte_Modus__Wert = -1
                            Schaltpunkt2.aktuelle_Werte_Modus__Wert = -1
                            Analogausgang.pb_graphische_Darstellung.Refresh()
                            Schaltpunkt1.pb_graphische_Darstellung.Refresh()
                            Schaltpunkt2.pb_graphische_Darstellung.Refresh()
                            lbl_Ausgabe_SP1.BackColor = SystemColors.Control
                            lbl_Ausgabe_SP2.BackColor = SystemColors.Control
                        End If
                End Select
        End Select
        tsb_SensorausgabeTextZuweisen()
        ' The temporary file is created here only when it is missing; an existing file keeps the
        ' current writer and its rows.
        If tsb_Sensorausgabe.Checked = True And Not File.Exists(TempVz & "Messwerte") Then
            sw_Messwerte = File.CreateText(TempVz & "Messwerte")
            sw_Messwerte.WriteLine(Sprache(60) & ";" & Sprache(61) & ";ms;" & Sprache(22) & ";" & Sprache(202))
        End If
        If tsb_Sensorausgabe.Checked = False Then
            lv_Messwerte_speichern_Liste.ListViewItems_anzeigen()
        End If
        ' In interval mode, the periodic save timer runs only while output is on; in real-time
        ' mode it stays stopped.
        If Not ist_Realzeitmodus Then
            tim_Messwerte_speichern.Enabled = tsb_Sensorausgabe.Checked
        End If
    End Sub

    Private Sub ts_Hauptmenü_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ts_Hauptmenü.SizeChanged
        ' The distance label and the track bar are lined up to the right of the toolbar with
        ' 3-pixel gaps.
        lbl_Entfernung_angeben.Left = ts_Hauptmenü.Right + 3
        tb_Entfernung.Left = lbl_Entfernung_angeben.Right + 3
    End Sub

    Private Sub tim_EinmalVoltOdermALabelAusrichten_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tim_EinmalVoltOdermALabelAusrichten.Tick
        ' Stopping at once makes this a one-shot alignment after start-up. Setting ProgrammGeladen
        ' then lets the interval spinners take effect.
        tim_EinmalVoltOdermALabelAusrichten.Stop()
        Select Case lbl_V_oder_mA_auf_Analogausgang.Text
            Case "mA"
                lbl_V_oder_mA_auf_Analogausgang.Left = Analogausgang.Left + Analogausgang.Panel2.Left - 5 - CInt((Width - 640) / 200)
            Case "V"
                lbl_V_oder_mA_auf_Analogausgang.Left = Analogausgang.Left + Analogausgang.Panel2.Left - 5 + 5 - CInt((Width - 640) / 200)
        End Select
        ProgrammGeladen = True
    End Sub

End Class
