Imports UDSProg.mod_Haupt

Partial Public Class frm_Hauptformular
    Inherits System.Windows.Forms.Form


#Region "Objekte"

#End Region


#Region "Variablen"


#End Region

#Region "Textausgabe zum Senden - Enter und Suchfunktion"

    Private Sub txt_Eingabe_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_Eingabe.KeyPress

        '######################################################################################################################
        'Eingabefeld für TextOutput ASCII
        '* Mit Enter-Taste kann ein Text an Sensor gesendet werden.
        '* Ein Befehl wird beendet mit Enter-Taste
        '######################################################################################################################

        Select Case e.KeyChar


            Case vbCr

                'Senden, wenn NUR ein Buchstabe eingegeben wurde
                If txt_Eingabe.Text.Length = 1 Then
                    sp.Write(txt_Eingabe.Text.Chars(0) & vbCr)
                    Warten(200)

                    txt_Eingabe.Text = ""

                    'Ist es wirklich ein Befehl?
                Else

                    'Ist itm mehr als 2 Zeichen eingegeben? wenn nicht, abbrechen
                    If txt_Eingabe.Text.Length < 3 Then
                        MsgBox(Sprache(211))
                        Exit Sub

                        'Ist das erste Zeichen ein @?
                    ElseIf txt_Eingabe.Text.Chars(0) <> "@" Then
                        MsgBox(Sprache(212))
                        Exit Sub

                    End If

                    'Wurde Sensoradressierung korrekt eingegeben
                    If ASC_CP437(txt_Eingabe.Text.Chars(1)) <> Programmeinstellungen.Sensoradressierung And Programmeinstellungen.Sensoradressierung = 35 Then  '--> In Saprache://  "Sensoradresse wurde verändert!", "Wollen Sie die Sensoradresse nun auch im Programm ändern?", "Ja", "Nein"

                        Dim nachricht As New frm_ErweiterteMessagebox
                        nachricht.Text = Sprache(249)
                        nachricht.Label1.Text = Sprache(250)
                        nachricht.btn_OK.Text = Sprache(251)
                        nachricht.btn_Abbrechen.Text = Sprache(252)

                        Select Case nachricht.ShowDialog()
                            Case Windows.Forms.DialogResult.OK


                                Programmeinstellungen.Sensoradressierung = ASC_CP437(txt_Eingabe.Text.Chars(1))
                                cls_Programmeinstellungen.Einstellung_speichern("Sensoradressierung", Programmeinstellungen.Sensoradressierung)
                                'Sensorausgabe ggf. abschalten
                                If tsb_Sensorausgabe.Checked Then tsb_Sensorausgabe.Checked = False

                                'Applikation kurz auf die Reise schicken
                                Application.DoEvents()

                                'Sensor suchen: mit Errorlabel zur Fortschrittsausgabe und Einstellungsabfrage programmieren
                                Sensor_suchen = New frm_Sensor_suchen

                                'Empfangspuffer löschen
                                Empfang.Length = 0
                                ' ShowDialog blocks until the search finishes, so Ergebnis is
                                ' final when it is read below.
                                Sensor_suchen.ShowDialog() 'Variable hat nun Wert des Ergebnisses

                                'ENDE:
                                'Prüfen, ob unter dierser Adresse Sensor vorhanden:
                                If Sensor_suchen.Ergebnis = enum_SensorSuchenErgebnis.Abgebrochen Or Sensor_suchen.Ergebnis = enum_SensorSuchenErgebnis.KeineAntwort Then
                                    MsgBox(Sprache(264)) ' --> "Unter diesem Port ist kein Sensor mehr vorhanden!"
                                    Programmeinstellungen.Sensoradressierung = 35
                                    cls_Programmeinstellungen.Einstellung_speichern("Sensoradressierung", Programmeinstellungen.Sensoradressierung)
                                    SensorFestlegen()
                                    txt_Eingabe.Text = ""
                                    Exit Sub
                                Else
                                    HauptformularTitelSetzen(sp)
                                End If
                            Case Windows.Forms.DialogResult.Cancel
                                txt_Eingabe.Text = ""
                                Exit Sub
                        End Select
                    End If

                    ' The length and @ checks above guarantee that indexes 1 and 2 exist. zahl may
                    ' still be empty.
                    Dim Adresse As Char = txt_Eingabe.Text.Chars(1)
                    Dim Buchstabe As String = txt_Eingabe.Text.Substring(2, 1).ToUpper
                    Dim zahl As String = txt_Eingabe.Text.Substring(3, txt_Eingabe.Text.Length - 3)

                    ' Switch point positions may go up to 1.2 times the sensor's maximum range.
                    ' For example, a MaxRange of 2500 allows up to 3000.
                    Select Case "12".IndexOf(Buchstabe)
                        Case Is >= 0
                            'rtBEfehl in {"1", "2"}
                            If zahl.Length = 0 Then
                                MsgBox(Sprache(213) & Buchstabe & Sprache(214) & Sensor.MinRange & Sprache(215) & Sensor.MaxRange * 1.2 & ".") '--> In Sprache:  "Die Eingabe für den Buchstaben", "muß eine Zahl zwischen zwischen", "und" und "sein."
                                Exit Sub
                            End If

                            If ist_Text_Zahl_zwischen_zwei_Werten(zahl, Sensor.MinRange, CType(Sensor.MaxRange * 1.2, Short)) = False Then
                                MsgBox(Sprache(223) & Buchstabe & Sprache(216) & Sensor.MinRange & Sprache(215) & Sensor.MaxRange * 1.2 & ".", MsgBoxStyle.Exclamation) '--> In Sprache:  "Die Eingabe für den Buchstaben", "sollte eine Zahl zwischen einstellen?" und "sein."
                                Exit Sub
                            End If
                    End Select

                    Select Case "SO".IndexOf(Buchstabe)
                        Case Is >= 0
                            'rtBEfehl in {"S", "O"} 'angeblich 0..10000, aber auch mehr kann eingegeben werden
                            If zahl.Length = 0 Then
                                MsgBox(Sprache(213) & Buchstabe & Sprache(217)) '--> In Sprache:  "Die Eingabe für den Buchstaben '" & Buchstabe & "' muß eine Zahl zwischen 0 und 10000 sein.")
                                Exit Sub
                            End If

                            If ist_Text_Zahl_zwischen_zwei_Werten(zahl, 0, 10000) = False Then
                                MsgBox(Sprache(223) & Buchstabe & Sprache(218), MsgBoxStyle.Exclamation) '--> In Sprache:  "Die Eingabe für den Buchstaben '" & Buchstabe & "' sollte eine Zahl zwischen 0 und 10000 sein und keine Dezimalzahl.")
                                Exit Sub
                            End If
                    End Select

                    ' These letters are stored as single bytes, hence the range 0 to 255.
                    Select Case "AHGULETRFCMNYX".IndexOf(Buchstabe)
                        Case Is >= 0
                            'Buchstabe in {“A”, “H”, “G”, "U", "L", "E", "T", "R", "F", "C", "M", "N", "Y", "X"}
                            If zahl.Length = 0 Then
                                MsgBox(Sprache(213) & Buchstabe & Sprache(219))   '  --> In Sprache:  "Die Eingabe für den Buchstaben '" & Buchstabe & "' muß eine Zahl zwischen 0 und 255 sein.")
                                Exit Sub
                            End If

                            If ist_Text_Zahl_zwischen_zwei_Werten(zahl, 0, 255) = False Then
                                MsgBox(Sprache(223) & Buchstabe & Sprache(220), MsgBoxStyle.Exclamation) '( --> In Sprache:  "Die Eingabe für den Buchstaben '" & Buchstabe & "' sollte eine Zahl zwischen 0 und 255 sein und keine Dezimalzahl.")
                                Exit Sub
                            End If
                    End Select

                    ' These letters are commands without a parameter, so any trailing text is
                    ' rejected.
                    Select Case "DVPZW".IndexOf(Buchstabe)
                        Case Is >= 0
                            'Buchstabe in {"D", "P", "V", "W", "Z"}
                            If zahl <> "" Then
                                MsgBox(Sprache(213) & Buchstabe & Sprache(221), MsgBoxStyle.Exclamation) '(" --> In Sprache:  "Die Eingabe für den Buchstaben '" & Buchstabe & "' sollte keine weiteren Parameter haben.")
                                Exit Sub
                            End If
                    End Select

                    ' The ! command is only accepted on sensors reporting IstNeuer. Otherwise the
                    ' method exits without a message and the input stays in the box.
                    Select Case "!".IndexOf(Buchstabe)
                        Case Is >= 0
                            'Buchstabe in {"!"}
                            If Sensor.IstNeuer Then
                                If zahl.Length = 0 Then
                                    MsgBox(Sprache(213) & Buchstabe & Sprache(222))   '  --> In Sprache:  "Die Eingabe für den Buchstaben '" & Buchstabe & "' muß eine Zahl zwischen 0 und 1 sein.")
                                    Exit Sub
                                End If

                                If ist_Text_Zahl_zwischen_zwei_Werten(zahl, 0, 1) = False Then
                                    MsgBox(Sprache(223) & Buchstabe & Sprache(224), MsgBoxStyle.Exclamation) '( --> In Sprache:  "Die Eingabe für den Buchstaben '" & Buchstabe & "' sollte eine Zahl zwischen 0 und 1 sein und keine Dezimalzahl.")
                                    Exit Sub
                                End If
                            Else
                                'BEnutzer soll nur ! senden können, wenn kompatibler neuer Sensor angefunken wurde
                                'zwar kann es auch sein, daß ein böser Sensor den Neuzustand vortäuscht, aber Pech gehabt
                                'er wird nämlich zerstört, wenn er den Befehl erhält
                                Exit Sub

                            End If
                    End Select

                    'Lediglich, wenn das Befehlszeichen gleich dem Sensorkodierung entspricht oder keine Antwort kam, wird auch die untere auch programmiert.
                    If ASC_CP437(Adresse) = Programmeinstellungen.Sensoradressierung Or ASC_CP437(Adresse) = 35 Then

                        Select Case Buchstabe
                            Case "A"
                                ' CByte and the Short conversions below cannot overflow, because
                                ' each letter's number was range-checked above.
                                Sensorkonfiguration.Adresse = CByte(zahl)
                            Case "S"
                                Sensorkonfiguration.Analogausgang_Spanne = CType(zahl, Short)
                            Case "O"
                                Sensorkonfiguration.Analogausgang_Offset = CType(zahl, Short)
                            Case "1"
                                Sensorkonfiguration.SP1_Position = CType(zahl, Short)
                            Case "2"
                                Sensorkonfiguration.SP2_Position = CType(zahl, Short)
                            Case "H"
                                Sensorkonfiguration.SP1_Hysterese = CByte(zahl)
                            Case "G"
                                Sensorkonfiguration.SP2_Hysterese = CByte(zahl)
                            Case "U"
                                Sensorkonfiguration.Underrange = CByte(zahl)
                            Case "C"
                                ' C, M and N carry a decimal byte that is stored bit by bit.
                                Sensorkonfiguration.Zykluszeit_und_Fenster = DecByteString_zu_Bitarray(zahl)
                            Case "L"
                                Sensorkonfiguration.Sendezeit = CByte(zahl)
                            Case "E"
                                Sensorkonfiguration.Einrastzähler = CByte(zahl)
                            Case "T"
                                Sensorkonfiguration.Ausrastzähler = CByte(zahl)
                            Case "R"
                                Sensorkonfiguration.Over_Range_Zähler = CByte(zahl)
                            Case "F"
                                Sensorkonfiguration.spezielle_Funktion = CByte(zahl)
                            Case "Y"
                                Sensorkonfiguration.Steigungsabgleich = CByte(zahl)
                            Case "X"
                                Sensorkonfiguration.Offsetabgleich = CByte(zahl)
                            Case "M"
                                Sensorkonfiguration.Moderegister1 = DecByteString_zu_Bitarray(zahl)
                            Case "N"
                                Sensorkonfiguration.Moderegister2 = DecByteString_zu_Bitarray(zahl)
                            Case "!"
                                ' Validation above limits zahl to 0 or 1 here, so any nonzero
                                ' value means HLD is set.
                                If CByte(zahl) = 0 Then Sensorkonfiguration.HLD = False Else Sensorkonfiguration.HLD = True
                            Case "W"
                                ' W makes the current configuration the new baseline, so the
                                ' program button no longer sees pending changes.
                                Sensorkonfiguration_vor_Änderungen = Sensorkonfiguration.klonen
                                btn_Programmieren_aktivieren_oder_deaktivieren()
                        End Select

                        'Text> Fenster formatieren
                        Sensorkonfiguration_darstellen(False)

                    End If

                    ' Only the letter and number are passed on. The @ and address characters typed
                    ' by the user are not part of this string.
                    SchreibenWirklich(Buchstabe & zahl)

                    ' Live output follows the HLD flag, so setting it with ! also switches the
                    ' sensor output display off.
                    tsb_Sensorausgabe.Checked = Not Sensorkonfiguration.HLD

                    txt_Eingabe.Text = ""

                End If


        End Select

    End Sub

#End Region

#Region "Buttonfunktionen ASCII-Fenster"

    Private Sub tsb_Direktfenster_Konfiguration_ausgeben_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsb_Direktfenster_Konfiguration_ausgeben.Click
        SchreibenWirklich("D")
    End Sub

    Private Sub tsb_Direktfenster_Versionsnummer_und_Ausgangskonfiguration_ausgeben_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsb_Direktfenster_Versionsnummer.Click
        SchreibenWirklich("V")
    End Sub
    Private Sub tsb_Direktfenster_Schrankenfunktion_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsb_Direktfenster_Schrankenfunktion.Click
        SchreibenWirklich("P")
    End Sub
#End Region


#Region "UART-Funktionen"

#Region "Empfangen"


    ''' <summary>
    ''' SerialPort raises DataReceived on a worker thread. Any change to controls therefore has to
    ''' go through sp_Datenempfang_Weiterbehandlung, which marshals to the UI thread.
    ''' </summary>
    Friend Sub sp_DataReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles sp.DataReceived


        '######################################################################################################################
        'Das Empfängermodul und die Serial Port Definitionen sind im Hauptmodul hinterlegt.
        'Empfang des Strings als Byte-Array.
        '* siehe unten
        '######################################################################################################################

        Select Case Empfangsmodus
            ' Port test data stays raw in Empfang so that line breaks and other control characters
            ' are kept unchanged.
            Case enum_Empfangsmodus.Porttest
                'Antwort in Rohform empfangen, weil porttest gleich die ASCII-Funktion nutzt
                'Also würden umwandelungsfehler sonst auftreten (\r und eistliche)
                Empfang.Append(sp.ReadExisting())
            Case enum_Empfangsmodus.Allgemein, enum_Empfangsmodus.NurDirektfenster
                sp_Datenempfang_Weiterbehandlung(sp.ReadExisting())
        End Select

        'Buffer leeren, damit "buffer overflow" verhindert wird
        If Empfang.Length > 1000 Then Empfang.Remove(0, 500)

    End Sub

    Private Sub sp_Datenempfang_Weiterbehandlung(ByVal vom_Sensor_empfangen As String) '

        '######################################################################################################################
        'Ausgelagterer Programmteil, der sonst im Datenempfangsereigniss ausgeführt wird. Man benötigt dies, weil man
        'ggf. nebenher die eingehende Daten senden möchte, bevor man sie verarbeitet (zB in Sensor_suchen).
        '######################################################################################################################


        'Textausgabe mit MultiThreading sichern
        If Me.InvokeRequired Then

            Dim sp_Datenempfang_Weiterbehandlung_Callback As New sp_Datenempfang_Weiterbehandlung_Callback(AddressOf sp_Datenempfang_Weiterbehandlung)
            Me.Invoke(sp_Datenempfang_Weiterbehandlung_Callback, New Object() {vom_Sensor_empfangen})
            Exit Sub

        Else

            'bei Modus "Offlinebetrieb" gibt es nichts auszugeben!
            If Not (Empfangsmodus = enum_Empfangsmodus.Offlinebetrieb) Then


                'Ausgabe in Empfangsfenster: RTX - Duplex und Sine
                txt_Direktfenster_Ausgabe.AppendText(vom_Sensor_empfangen)


                'Bufferhandling Textausgabefeld und Sensorausgabefeld
                If txt_Direktfenster_Ausgabe.Lines.Length > 1000 Then
                    Array.ConstrainedCopy(txt_Direktfenster_Ausgabe.Lines, txt_Direktfenster_Ausgabe.Lines.Length - 500, Me.pufferarray, 0, 500)
                    txt_Direktfenster_Ausgabe.Lines = pufferarray
                End If

            End If

            Select Case Empfangsmodus
                Case enum_Empfangsmodus.Allgemein, enum_Empfangsmodus.Offlinebetrieb
                    ' Any data arriving in general or offline mode counts as received.
                    WurdeWasEmpfangen = True 'Wenn etwas im DataReceive-Ereignis NACH Abschicken des Kaufauftrages angekommen ist, wird sie als Zustimmung
                    Dim Messwert_formatiert As String = ""

                    'Empfangspuffer wegschreiben, damit Empfangsbuffer nicht vollläuft
                    '######################################################################################################################
                    Empfang.Append(vom_Sensor_empfangen)
                    ' A reading is four characters, so shorter buffers are skipped. Readings are
                    ' only parsed while live sensor output is checked.
                    If Empfang.Length >= 4 And tsb_Sensorausgabe.Checked Then
                        Dim Messwert_unformatiert As String
                        Messwert_unformatiert = EmpfangsstringAufEntfernungswertPrüfenUndWennJaZurückgeben()
                        If Messwert_unformatiert <> "" Then Messwert_formatiert = Messwert_unformatiert
                    End If

                    Dim wert_als_int As Integer
                    If Messwert_formatiert <> "" Then


                        ' Selected index 0 means decimal display. A decimal field that does not
                        ' parse as decimal is treated like the out-of-range value 9999.
                        If cb_erweiterte_Sensorkonfiguration_Zahlensystem_der_Entfernungsausgabe.SelectedIndex = 0 Then

                            'Ist die empfangene Zahl als Dezimalzahl darstellbar?
                            If ist_Text_eine_Dezimalzahl(Messwert_formatiert) Then

                                'ja: Ausgabe als Dezimalzahl
                                wert_als_int = CInt(Messwert_formatiert)

                            Else
                                'nein: Ausgabe als Fehler in Hex
                                Messwert_formatiert = "9999"
                                wert_als_int = -1
                            End If

                        Else

                            'Ausgabe als Hexadezimalzahl
                            wert_als_int = Convert.ToInt16(Messwert_formatiert, 16)
                            Messwert_formatiert = "$" & Messwert_formatiert

                        End If

                        'Entfernungstextausgabe über Formatierung und abspeichern in TextBox
                        If Messwert_formatiert = "9999" Or Messwert_formatiert = "$FFFF" Then
                            Messwert_formatiert = "OVR"
                            wert_als_int = -1
                        End If

                        lbl_Ausgabe_Entfernung.Text = Messwert_formatiert
                        lbl_Ausgabe_Entfernung.Refresh()

                        'Analogausgang berechnen und für Grafikausgabe hinterlegen:
                        If ist_Realzeitmodus Then Messwert_in_Liste_aufnehmen(Messwert_formatiert)
                        ' Receives -1 for OVR, so the graphics and switch logic see the
                        ' out-of-range case as a number.
                        Hauptformular_Weiterbehandlung_Datenempfang(Messwert_formatiert, wert_als_int)

                    End If

            End Select
        End If

    End Sub


    Private Sub Hauptformular_Weiterbehandlung_Datenempfang(ByVal Entfernung_angezeigt As String, ByVal Entfernung_dec As Integer)

        '######################################################################################################################
        'Wertet alle eingehenden Daten aus
        '* -> Grafische Darstellung der Hauptformularsymbole
        '* -> Berechnung Analogausgang und Grafische Darstellung des Analogausgang-Symbols
        '######################################################################################################################

        Dim Analoga, Analogb As Integer

        ' The three display controls are given the raw distance, -1 on OVR, before anything is
        ' drawn.
        Analogausgang.aktuelle_Werte_Modus__Wert = Entfernung_dec
        Schaltpunkt1.aktuelle_Werte_Modus__Wert = Entfernung_dec
        Schaltpunkt2.aktuelle_Werte_Modus__Wert = Entfernung_dec

        'Schaltpunktdaten vorbereiten
        Dim SP_Schließer() As Boolean = {Sensorkonfiguration.SP1_Schließer, Sensorkonfiguration.SP2_Schließer}
        ' Hysteresis values are widened to Short so the factor of ten below cannot overflow a
        ' byte.
        Dim SP_Position() As Short = {Sensorkonfiguration.SP1_Position, Sensorkonfiguration.SP2_Position}
        Dim SP_Hysterese() As Short = {Sensorkonfiguration.SP1_Hysterese, Sensorkonfiguration.SP2_Hysterese}
        Dim SP_symbol_in_Menu() As Label = {lbl_Ausgabe_SP1, lbl_Ausgabe_SP2}

        ' Analoga is full scale and Analogb is the live zero. Analogb stays 0 unless set here.
        ' Voltage gets a 2 V live zero only on older sensors with lebender_Nullpunkt. Current
        ' always gets 4 mA on newer sensors. Any other value of Analogausgang_Spannung_oder_Strom
        ' leaves both at 0.
        Select Case Sensor.Analogausgang_Spannung_oder_Strom

            Case 1  'Spannung ausgewählt - 10V
                Analoga = 10
                If Not Sensor.IstNeuer And Sensorkonfiguration.lebender_Nullpunkt = True Then
                    Analogb = 2
                End If

            Case 2  'Strom ausgewählt - 20mA
                Analoga = 20
                If (Not Sensor.IstNeuer And Sensorkonfiguration.lebender_Nullpunkt = True) Or (Sensor.IstNeuer = True) Then
                    Analogb = 4
                End If
        End Select


        If Entfernung_angezeigt <> "OVR" Then

            'Analogausgangswert berechnen?

            'Schaltpunkthandling - NUR Strings update und Schaltpunktsetzen
            '######################################################################################################################

            For Schaltpunktzähler As Integer = 0 To 1

                'Vorab berechnen, ob Hysterese mit Dezimalpunkt
                Dim Hysterese As Integer

                ' A nonzero Hysterese_Maßeinheit scales the stored hysteresis by ten, so 5 becomes
                ' a band of 50.
                If Sensorkonfiguration.Hysterese_Maßeinheit = 0 Then
                    Hysterese = SP_Hysterese(Schaltpunktzähler)
                Else
                    Hysterese = SP_Hysterese(Schaltpunktzähler) * 10
                End If

                'Welches Schaltverhalten?
                Select Case Sensorkonfiguration.Schaltpunkte_Art

                    ' Window mode holds state while the reading is inside the band from Position
                    ' to Position + Hysterese. The state only changes on the side the previous
                    ' reading came from. Outside the band the side alone decides. An opener is
                    ' yellow below the position and default above the band. A closer is the
                    ' reverse.
                    Case True   'Fenster
                        'Schaltverhalten Öffner

                        Select Case SP_Schließer(Schaltpunktzähler)
                            Case False
                                'In Fenster geworden?
                                If ist_Zahl_zwischen_zwei_Zahlen(Entfernung_dec, SP_Position(Schaltpunktzähler), SP_Position(Schaltpunktzähler) + Hysterese) Then
                                    'Ist Wert größer als Schaltpunkt oder kleiner
                                    If voriger_Messwert < SP_Position(Schaltpunktzähler) Then
                                        SP_symbol_in_Menu(Schaltpunktzähler).BackColor = Color.Yellow
                                    ElseIf voriger_Messwert > (SP_Position(Schaltpunktzähler) + Hysterese) Then
                                        SP_symbol_in_Menu(Schaltpunktzähler).BackColor = DefaultBackColor
                                    End If
                                Else
                                    If Entfernung_dec < SP_Position(Schaltpunktzähler) Then
                                        SP_symbol_in_Menu(Schaltpunktzähler).BackColor = Color.Yellow
                                    ElseIf Entfernung_dec > (SP_Position(Schaltpunktzähler) + Hysterese) Then
                                        SP_symbol_in_Menu(Schaltpunktzähler).BackColor = DefaultBackColor
                                    End If
                                End If

                            Case True
                                'Schaltverhalten Schließer
                                If ist_Zahl_zwischen_zwei_Zahlen(Entfernung_dec, SP_Position(Schaltpunktzähler), SP_Position(Schaltpunktzähler) + Hysterese) Then
                                    'Ist Wert größer als Schaltpunkt oder kleiner
                                    If voriger_Messwert < SP_Position(Schaltpunktzähler) Then
                                        SP_symbol_in_Menu(Schaltpunktzähler).BackColor = DefaultBackColor
                                    ElseIf voriger_Messwert > (SP_Position(Schaltpunktzähler) + Hysterese) Then
                                        SP_symbol_in_Menu(Schaltpunktzähler).BackColor = Color.Yellow
                                    End If
                                Else
                                    If Entfernung_dec < SP_Position(Schaltpunktzähler) Then
                                        SP_symbol_in_Menu(Schaltpunktzähler).BackColor = DefaultBackColor
                                    ElseIf Entfernung_dec > (SP_Position(Schaltpunktzähler) + Hysterese) Then
                                        SP_symbol_in_Menu(Schaltpunktzähler).BackColor = Color.Yellow
                                    End If
                                End If

                        End Select

                    ' Point mode keeps no memory of the previous reading. An opener is yellow
                    ' inside the band and a closer is yellow outside it.
                    Case False  'Schaltpunkt

                        If (SP_Schließer(Schaltpunktzähler) = False And Not ist_Zahl_zwischen_zwei_Zahlen(Entfernung_dec, SP_Position(Schaltpunktzähler), SP_Position(Schaltpunktzähler) + Hysterese)) _
                            Or (SP_Schließer(Schaltpunktzähler) = True And (ist_Zahl_zwischen_zwei_Zahlen(Entfernung_dec, SP_Position(Schaltpunktzähler), SP_Position(Schaltpunktzähler) + Hysterese))) Then
                            SP_symbol_in_Menu(Schaltpunktzähler).BackColor = DefaultBackColor
                        Else
                            SP_symbol_in_Menu(Schaltpunktzähler).BackColor = Color.Yellow
                        End If

                End Select
            Next
            ' Only readings other than OVR are kept here, so after an out-of-range phase the
            ' window logic compares against the last valid reading.
            voriger_Messwert = Entfernung_dec

            ' The analog output is a straight line through two points: Offset maps to the live
            ' zero and Offset plus Spanne maps to full scale. For example, with 4 to 20 mA, Spanne
            ' 1000 and Offset 200, the slope is 16/1000 = 0.016 mA per mm and the intercept is 4 -
            ' 0.016*200 = 0.8. A reading of 700 then gives 0.016*700 + 0.8 = 12.0 mA.
            Dim Effektivwert As Double = (Analoga - Analogb) / Sensorkonfiguration.Analogausgang_Spanne
            Dim Y_Achsenabschnitt As Single = Analogb - Effektivwert * Sensorkonfiguration.Analogausgang_Offset

            Dim AnalogWert As Single = CType(Math.Round(Effektivwert * Entfernung_dec + Y_Achsenabschnitt, 2), Single)

            'Fehlermeldungen abfangen
            If AnalogWert < Analogb Or Entfernung_dec < Sensor.MinRange Then AnalogWert = Analogb
            If AnalogWert > Analoga Then AnalogWert = Analoga

            ' Inversion mirrors the value inside the band from live zero to full scale. On 4 to 20
            ' mA, 6 becomes 20 + 4 - 6 = 18 and 12 stays 12.
            If Sensorkonfiguration.Analogausgang_invertiert = True Then AnalogWert = Analoga + Analogb - AnalogWert

            ' FormatNumber shows the value with two decimals, matching the rounding above.
            lbl_Ausgabe_Analog.Text = FormatNumber(AnalogWert.ToString, 2)


        Else
            'Entfernung = unter Fehlerbereich/Messbereich, Analogausgang = ganz oben/unten, Schaltpunkte GGF. ebenfalls separat
            'Analogausgangswert setzen

            'Schaltpunkthandling - NUR Strings update und Schaltpunktsetzen
            '######################################################################################################################

            For Schaltpunktzähler As Integer = 0 To 1

                ' On OVR an opener shows yellow and a closer shows default, independent of
                ' position and hysteresis.
                If SP_Schließer(Schaltpunktzähler) = False Then
                    'Schaltdreieck ausschließlich nach Schließer/Öffner-Verhalten!
                    SP_symbol_in_Menu(Schaltpunktzähler).BackColor = Color.Yellow
                Else
                    SP_symbol_in_Menu(Schaltpunktzähler).BackColor = DefaultBackColor
                End If

            Next

            ' On OVR the analog output shows full scale, or the live zero when inverted.
            Select Case Sensorkonfiguration.Analogausgang_invertiert
                Case False
                    lbl_Ausgabe_Analog.Text = Analoga.ToString
                Case True
                    lbl_Ausgabe_Analog.Text = Analogb.ToString
            End Select
        End If

        'Wert, der akustisch ausgegeben werden soll mit Bauteilen aktuallisieren

        lbl_Ausgabe_Analog.Refresh()
        Schaltpunkt1.pb_graphische_Darstellung.Refresh()
        Schaltpunkt2.pb_graphische_Darstellung.Refresh()

        Analogausgang.pb_graphische_Darstellung.Refresh()
    End Sub

    ''' <summary>
    ''' Returns the newest 4-character run in Empfang that parses as decimal or hexadecimal,
    ''' scanning from the end. Any four hex digits qualify. If nothing matches, or Empfang is
    ''' shorter than 4 characters, the result is an empty string. Empfang is not consumed here, so
    ''' the same run can be returned again on the next call.
    ''' </summary>
    Private Function EmpfangsstringAufEntfernungswertPrüfenUndWennJaZurückgeben() As String

        '######################################################################################################################
        'Überprüft den Inhalt der Stringvariablen "Empfang" auf Inhalte, die eine Entfernung angeben könnten. Ist dies der Fall
        'wird die gefundene Entfernung (als String!) zurückgegeben.
        '######################################################################################################################

        'Unterschiedliche Roh-Empfangsdaten
        '* 0..9999
        '* 0..FFFF
        'Beide Modelle nutzen die vollen 4 Zahlen, d. h. es reicht, die Mindestlänge zu berücksichtigen.


        'Jeden Rohdatenempfang überprüfen und ggf. hinterlegen
        EmpfangAlsString = Empfang.ToString

        'Alle möglichen Durchläufe abtasten
        For startbereich As Integer = EmpfangAlsString.Length - 4 To 0 Step -1

            If ist_Text_eine_Zahl(EmpfangAlsString.Substring(startbereich, 4), 10) Or ist_Text_eine_Zahl(EmpfangAlsString.Substring(startbereich, 4), 16) Then
                'Werte übergeben
                Return EmpfangAlsString.Substring(startbereich, 4)
            End If

        Next

        Return ""

    End Function

#End Region

#End Region

#Region "Offlinebetreib einschalten"

    ''' <summary>
    ''' The menu entries, the direct window and the receive mode all follow Offlinebetrieb. Offline
    ''' switches receiving to the offline mode, and online switches it back to the general mode.
    ''' </summary>
    Private Sub Offlinebetrieb_umschalten()

        '"Echter" Offline-betrieb - die MENÜelemente sind nicht editierbar, Button-Sperrung ist eingebaut.
        '######################################################################################################################


        tsb_SensorInitialisieren.Enabled = Not Offlinebetrieb
        tsb_OfflinebetriebEinschalten.Checked = Offlinebetrieb
        tsb_Offlinebetrieb_SensorWählen.Enabled = Offlinebetrieb

        'Buttons sperren/Freigeben
        ÄnderungenAnSensorSenden = Not Offlinebetrieb

        'Empfangsfenster
        gb_Direktfenster_Eingabe.Enabled = Not Offlinebetrieb
        gb_Direktfenster_Ausgabe.Enabled = Not Offlinebetrieb

        gb_DirektfensterBefehleOhneParameter.Enabled = Not Offlinebetrieb
        gb_DirektfensterBefehleMitParameter.Enabled = Not Offlinebetrieb

        tsb_Offlinebetrieb_SensorWählen.Enabled = Offlinebetrieb

        'geänderte Eigenschaften übernehmen
        If Offlinebetrieb Then Empfangsmodus = enum_Empfangsmodus.Offlinebetrieb Else Empfangsmodus = enum_Empfangsmodus.Allgemein
        tsb_SensorausgabeTextZuweisen()
        HauptformularTitelSetzen(sp)
    End Sub


#End Region

#Region "Testfenster"

    Private Sub lbl_Ausgabe_Entfernung_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_Ausgabe_Entfernung.TextChanged
        lbl_Testfenster_Ausgabe_Entfernung.Text = lbl_Ausgabe_Entfernung.Text

        ' OVR carries no unit, and every other distance is shown in millimetres.
        If lbl_Ausgabe_Entfernung.Text <> "OVR" Then lbl_Testfenster_Ausgabe_Entfernung.Text &= "mm"

        lbl_Testfenster_Ausgabe_Entfernung.Refresh()
    End Sub

    Private Sub lbl_Ausgabe_SP1_BackColorChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_Ausgabe_SP1.BackColorChanged
        lbl_Testfenster_SP1.BackColor = lbl_Ausgabe_SP1.BackColor
    End Sub

    Private Sub lbl_Ausgabe_SP2_BackColorChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_Ausgabe_SP2.BackColorChanged
        lbl_Testfenster_SP2.BackColor = lbl_Ausgabe_SP2.BackColor
    End Sub


    Private Sub lbl_Ausgabe_Analog_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_Ausgabe_Analog.TextChanged

        Dim Analogeinheit As String
        ' Anything other than 1 is shown as current.
        Select Case Sensor.Analogausgang_Spannung_oder_Strom
            Case 1
                Analogeinheit = "V"
            Case Else
                Analogeinheit = "mA"
        End Select

        lbl_Testfenster_Ausgabe_Analog.Text = lbl_Ausgabe_Analog.Text & Analogeinheit
        lbl_Testfenster_Ausgabe_Analog.Refresh()
    End Sub



#End Region

#Region "Realtimeoperation - Messwerte in Liste übertragen"


    Private Sub tim_Messwerte_speichern_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tim_Messwerte_speichern.Tick
        ' Logs whatever the distance label shows, which can also be OVR.
        Messwert_in_Liste_aufnehmen(lbl_Ausgabe_Entfernung.Text)
    End Sub


#End Region


End Class
