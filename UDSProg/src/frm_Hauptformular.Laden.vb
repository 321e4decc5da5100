' Prepares the main form at startup and fills its controls from the loaded sensor configuration.
' The Load handler runs in a set order: debug mode, process and CPU counter, settings, window
' geometry, then the language table with a fallback to the system culture. Only after that come
' the logo, the sensor and user lists, the translated captions and the sensor selection.
' Sensorkonfiguration_darstellen copies each Sensorkonfiguration value into its control and sets
' the shared ÄnderungenAnSensorSenden flag around that work. tsb_SensorausgabeTextZuweisen builds
' the caption of the sensor-output button from the offline state and the button's checked state.
Option Explicit On
Option Strict On

Imports System.IO.Ports
Imports System.Math
Imports System.Threading

Partial Public Class frm_Hauptformular
    Inherits System.Windows.Forms.Form

    Private Sub frm_Hauptformular_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Debug mode depends only on whether a file named "debug" exists in the application path;
        ' its content is never read.
        debugmode = IO.File.Exists(App_Path() & "\debug") 'Wenn die dummy-Datei "debug" vorhanden ist: Programm in Modus debug schalten.
        TextBox1.Visible = debugmode
        ' The process is looked up by name. The ".vshost" name is tried only when no "UDSProg"
        ' process is found, and the program's own process when neither is.
        Dim empf_Prozesse As Process() = System.Diagnostics.Process.GetProcessesByName("UDSProg")
        If empf_Prozesse.Length = 0 Then
            empf_Prozesse = System.Diagnostics.Process.GetProcessesByName("UDSProg.vshost")
        End If
        If empf_Prozesse.Length > 0 Then
            eigenerProzess = empf_Prozesse(0)
        Else
            eigenerProzess = Process.GetCurrentProcess()
        End If

        ' The counter's instance name is the name of the process chosen above.
        CPUCounter = New PerformanceCounter("Process", "% Processor Time", eigenerProzess.ProcessName)

        Programmeinstellungen = New cls_Programmeinstellungen

        ' The width is capped at 1024 and then centred. For example, on a 1920-pixel screen the
        ' width is 1024 and Left is (1920 - 1024) / 2 = 448.
        Me.Width = Min(My.Computer.Screen.Bounds.Width, 1024)
        Me.Left = CInt((My.Computer.Screen.Bounds.Width - Me.Width) / 2) 'Fenster zentrieren...
        Me.Top = CInt((My.Computer.Screen.Bounds.Height - Me.Height) / 2) 'Fenster zentrieren...
        ' Width and position are stored so they can be restored after the window has been
        ' maximised.
        FensterbreiteVorMaximieren = Me.Width
        FensterpositionVorMaximieren = Me.Location

        ' A leftover "Messwerte" file in the temp directory is removed at every start.
        If IO.File.Exists(TempVz & "Messwerte") Then
            IO.File.Delete(TempVz & "Messwerte")
        End If

        gesamte_Sprachdatei = New cls_CSVDatei 'Die mehrsprachige Textgebung des Programms aus seinem Ordner holen...
        gesamte_Sprachdatei.laden_aus_Datei(My.Application.Info.DirectoryPath & "\Sprache.csv")

        ' Settings must be loaded before mySprache is read. Only the three known languages are
        ' used to pick a column.
        Programmeinstellungen.laden()
        If Programmeinstellungen.mySprache = Sprachen.deutsch Or Programmeinstellungen.mySprache = Sprachen.englisch Or Programmeinstellungen.mySprache = Sprachen.französisch Then
            Sprache = gesamte_Sprachdatei.Spalte(Programmeinstellungen.mySprache)
        End If
        ' If no column was obtained, the language is taken from the first two letters of the
        ' current culture. For example, "de-CH" selects German, while "it-IT" keeps the English
        ' default.
        If Sprache Is Nothing Then
            Programmeinstellungen.mySprache = Sprachen.englisch
            Select Case System.Globalization.CultureInfo.CurrentCulture.Name.Substring(0, 2)
                Case "de"
                    Programmeinstellungen.mySprache = Sprachen.deutsch
                Case "en"
                    Programmeinstellungen.mySprache = Sprachen.englisch
                Case "fr"
                    Programmeinstellungen.mySprache = Sprachen.französisch
            End Select
            Sprache = gesamte_Sprachdatei.Spalte(Programmeinstellungen.mySprache)
        End If

        If IO.File.Exists(Anwendungsdatenverzeichnis & "logo.bmp") Then
            pb_Logo.Image = Image.FromFile(Anwendungsdatenverzeichnis & "logo.bmp")
        Else
            ' This message can only be shown here, after Sprache has been filled above.
            MsgBox(Sprache(269))
        End If

        SensorenlisteBestimmen() 'Eine Liste der vorhandenen UDS-Messfühler zusammenstellen
        AnwenderBestimmen()
        InformationenAllerAnwenderEinfüllen()

        SensorennamenEinfüllen()
        AnwenderkontaktdatenEinfüllen()
        ' Captions are assigned only after the language column has been settled.
        Sprache_zuweisen() 'Alle Form- und Controlnamen dieses Formulars mit den Pendents aus der gesamte_Sprachdatei versehen.

        SensorFestlegen()

        TabControl1.SelectedTab = tp_EinstellungDerAusgänge

        tim_EinmalVoltOdermALabelAusrichten.Start()

    End Sub

    Private Sub Sensorkonfiguration_darstellen(ByVal empf_ÄnderungenAnSensorSenden As Boolean)
        Dim i As Integer

        ÄnderungenAnSensorSenden = empf_ÄnderungenAnSensorSenden
        btn_Programmieren_aktivieren_oder_deaktivieren()

        ' Each display is initialised with the sensor's MaxRange before its configuration is
        ' shown, so positions are drawn against the current range.
        Analogausgang.Initialisierung_nach_Sensoränderung(Sensor.MaxRange)
        Analogausgang.Konfiguration_darstellen(Sensorkonfiguration.Analogausgang_Offset, Sensorkonfiguration.Analogausgang_Spanne, Sensorkonfiguration.Analogausgang_invertiert)
        Analogausgang.pb_graphische_Darstellung.Refresh()

        Schaltpunkt1.Initialisierung_nach_Sensoränderung(Sensor.MaxRange)
        Schaltpunkt2.Initialisierung_nach_Sensoränderung(Sensor.MaxRange)

        Schaltpunkt1.Konfiguration_darstellen(Sensorkonfiguration.SP1_Schließer, Sensorkonfiguration.SP1_Position, Sensorkonfiguration.SP1_Hysterese, Sensorkonfiguration.Schaltpunkte_Art)
        Schaltpunkt2.Konfiguration_darstellen(Sensorkonfiguration.SP2_Schließer, Sensorkonfiguration.SP2_Position, Sensorkonfiguration.SP2_Hysterese, Sensorkonfiguration.Schaltpunkte_Art)

        ' Schaltpunkte_Art False means limit switch and True means range monitoring. The two radio
        ' buttons are always set opposite to each other.
        rb_Schaltpunkte_Art_Grenzschalter.Checked = Sensorkonfiguration.Schaltpunkte_Art = False
        rb_Schaltpunkte_Art_Bereichsüberwachung.Checked = Not rb_Schaltpunkte_Art_Grenzschalter.Checked

        ' The track bar reaches 1000 past the range. For example, a MaxRange of 6000 gives a
        ' Maximum of 7000.
        tb_Entfernung.Maximum = Sensor.MaxRange + 1000 'maximale Überschreitung der Ausgabe
        ' The item whose numeric value equals Zykluszeit is selected. If none matches, the
        ' previous selection stays.
        For i = 0 To cb_Messzykluszeit.Items.Count - 1
            If CByte(cb_Messzykluszeit.Items(i)) = Sensorkonfiguration.Zykluszeit Then
                cb_Messzykluszeit.SelectedIndex = i
                Exit For
            End If
        Next

        nud_Under_Range.Value = Sensorkonfiguration.Underrange
        nud_Sendezeit.Value = Sensorkonfiguration.Sendezeit
        nud_Offsetabgleich.Value = Sensorkonfiguration.Offsetabgleich
        nud_Steigungsabgleich.Value = Sensorkonfiguration.Steigungsabgleich

        nud_Sensoradresse.Text = Sensorkonfiguration.Adresse.ToString
        cb_lebenderAnalogausgang.Visible = Not Sensor.IstNeuer

        For i = 0 To cb_Fensterbreite.Items.Count - 1
            If CByte(cb_Fensterbreite.Items(i)) = Sensorkonfiguration.Fensterbreite Then
                cb_Fensterbreite.SelectedIndex = i
                Exit For
            End If
        Next
        ' Only this combo box reports a missing match, by appending the unmatched value to text
        ' 80.
        If cb_Fensterbreite.SelectedIndex = -1 Then MsgBox(Sprache(80) & Sensorkonfiguration.Fensterbreite)

        nud_Einrastzähler.Value = Sensorkonfiguration.Einrastzähler
        nud_Ausrastzähler.Value = Sensorkonfiguration.Ausrastzähler
        nud_Over_Range.Value = Sensorkonfiguration.Over_Range_Zähler
        nud_Spezialregister.Value = Sensorkonfiguration.spezielle_Funktion

        ' The hysteresis unit is only set and shown for newer sensors. The live-zero checkbox is
        ' shown only for older ones.
        If Sensor.IstNeuer Then
            cb_Hysterese_Maßeinheit.SelectedIndex = Sensorkonfiguration.Hysterese_Maßeinheit
        End If
        lbl_Maßeinheit_Hysterese.Visible = Sensor.IstNeuer
        cb_Hysterese_Maßeinheit.Visible = Sensor.IstNeuer

        ' True selects index 0 and False selects index 1.
        Select Case Sensorkonfiguration.Ausgabeart_am_seriellen_Port
            Case False : cb_erweiterte_Sensorkonfiguration_Zahlensystem_der_Entfernungsausgabe.SelectedIndex = 1
            Case True : cb_erweiterte_Sensorkonfiguration_Zahlensystem_der_Entfernungsausgabe.SelectedIndex = 0
        End Select

        ' The flag is inverted, so a checked box means averaging is on.
        cb_Mittelwertbildung.Checked = Not Sensorkonfiguration.Mittelwertbildung_ausschalten
        cb_serielle_Ausgabe_aus.Checked = Sensorkonfiguration.serielle_Ausgabe_abschalten
        cb_Mode2Bit1.Checked = Sensorkonfiguration.SCS
        cb_lebenderAnalogausgang.Checked = Sensorkonfiguration.lebender_Nullpunkt
        cb_Mode2Bit3.Checked = Sensorkonfiguration.keine_Temperaturkompensation
        cb_Mode2Bit6.Checked = Sensorkonfiguration.TSM
        cb_Mode2Bit7.Checked = Sensorkonfiguration.Schalterzustand_oder_Abstand_senden

        ' Whatever the argument was, the flag ends up True whenever the program is not offline.
        If Offlinebetrieb = False Then
            ÄnderungenAnSensorSenden = True
        End If
    End Sub

    ''' <summary>
    ''' The caption is the mode text plus a state text. For example, offline and checked gives
    ''' Sprache(46) &amp; " " &amp; Sprache(72).
    ''' </summary>
    Private Sub tsb_SensorausgabeTextZuweisen()
        If Offlinebetrieb Then
            tsb_Sensorausgabe.Text = Sprache(46)
        Else
            tsb_Sensorausgabe.Text = Sprache(26)
        End If
        If tsb_Sensorausgabe.Checked Then
            tsb_Sensorausgabe.Text &= " " & Sprache(72)
        Else
            tsb_Sensorausgabe.Text &= " " & Sprache(76)
        End If
    End Sub
End Class
