Imports System.Reflection
Imports System.Windows.Forms

' Jobs 2, 5, 6, 8 and 10 through the program's own code, talking to the sensor stand-in that tests/run.sh puts
' on every serial port of the test's mount namespace (configuration of the newer sensor, distance 1400 mm).
Public Class OnlineTests
    ''' <summary>
    ''' Kept so that the next connection can close the port the last one opened.
    ''' </summary>
    Private Shared letztesFormular As frm_Hauptformular

    Friend Shared Sub Privat(f As frm_Hauptformular, name As String, ParamArray args() As Object)
        ' GetMethod returns Nothing for a wrong name, so a typo fails here with a
        ' NullReferenceException.
        GetType(frm_Hauptformular).GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f, args)
    End Sub

    Private Shared Function Feld(f As frm_Hauptformular, name As String) As FieldInfo
        Return GetType(frm_Hauptformular).GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic)
    End Function

    Private Shared Sub Warten_mit_Nachrichten(ms As Integer, Optional bis As Func(Of Boolean) = Nothing)
        ' Pumps messages every 20 ms until the time is over or bis holds, so that handlers queued
        ' to this thread can run while the test waits.
        Dim ende As Date = Date.Now.AddMilliseconds(ms)
        Do While Date.Now < ende AndAlso (bis Is Nothing OrElse Not bis())
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    Private Shared Function Protokoll() As String
        Using r As New IO.StreamReader(New IO.FileStream(Environment.GetEnvironmentVariable("SENSOR_PROTOKOLL"), IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite))
            Return r.ReadToEnd()
        End Using
    End Function

    ' The start's search (frm_Sensor_suchen) on the main form of this thread, as frm_Hauptformular_Load does it.
    Private Shared Function Verbinden() As frm_Hauptformular
        ' Frees the port of the last test's form so the search can open it again.
        If letztesFormular IsNot Nothing AndAlso letztesFormular.sp IsNot Nothing Then letztesFormular.sp.Close()
        OfflineTests.StartdatenLaden()
        Programmeinstellungen.Sensoradressierung = 35
        Offlinebetrieb = False
        Dim f As frm_Hauptformular = UDSProg.My.MyProject.Forms.frm_Hauptformular
        letztesFormular = f
        ' Reading Handle creates the window, and with it, under Mono, the timer that polls the
        ' port.
        Assert.NotEqual(IntPtr.Zero, f.Handle)
        Dim suche As New frm_Sensor_suchen
        ' Empties the receive buffer so the search sees only what this sensor sends.
        Empfang.Length = 0
        suche.ShowDialog()
        Assert.Equal(enum_SensorSuchenErgebnis.NeuerSensor, suche.Ergebnis)
        Privat(f, "Offlinebetrieb_umschalten")
        Return f
    End Function

    ' What the sensor reports on D, read as the hold check does.
    Private Shared Function Sensormeldung(f As frm_Hauptformular) As cls_Sensorkonfiguration
        Empfangsmodus = enum_Empfangsmodus.Porttest
        Empfang.Length = 0
        f.SchreibenWirklich("D")
        Warten_mit_Nachrichten(400)
        Dim text As String = Empfang.ToString()
        ' Two lines of 55 characters with CRLF make 57 × 2 = 114; the window moves back from the
        ' end, so the latest complete pair is taken.
        For i As Integer = text.Length - 114 To 0 Step -1
            Dim zeile As String = enthält_Empfangsstringabschnitt_2_Konfigurationsstrings_hintereinander(text.Substring(i, 114))
            If zeile <> "" Then
                Dim k As New cls_Sensorkonfiguration
                k.AusKonfigurationstring(zeile)
                Return k
            End If
        Next
        ' Nothing when no two complete lines came in a row.
        Return Nothing
    End Function

    <Fact>
    Public Sub Suche_findet_den_Sensor_und_liest_Konfiguration_und_Typ()
        Dim f As frm_Hauptformular = Verbinden()
        Assert.Equal(0, Programmeinstellungen.Sensorkennzahl)
        Assert.Equal("P42-T4N-AD-1CD06000E", Sensor.BezeichnungFENRENOR)
        Assert.StartsWith("/dev/tty", LetzerVerwendeterPort)
        Assert.Equal(CShort(4000), Sensorkonfiguration.Analogausgang_Spanne)
        Assert.Equal(CByte(65), Sensorkonfiguration.Adresse)
        Assert.True(Sensorkonfiguration.HLD)
        ' The sensor itself must report hold, not only the program's copy.
        Assert.True(Sensormeldung(f).HLD)
    End Sub

    <Fact>
    Public Sub Einstellung_geht_mit_Hold_Befehl_Run_in_den_Sensor()
        Dim f As frm_Hauptformular = Verbinden()
        Sensorkonfiguration.Sensor_in_Run_schalten()
        ' A value from 600 to 659 that differs from run to run, so a position left from an earlier
        ' run cannot pass.
        Dim position As Short = CShort(600 + Date.Now.Second)
        ' Letter 1 is the SP1 word; with the sensor in run the setting must still reach it.
        f.Schreiben("1" & position)
        Dim gemeldet As cls_Sensorkonfiguration = Sensormeldung(f)
        Assert.Equal(position, gemeldet.SP1_Position)
        Assert.False(gemeldet.HLD)
        Assert.False(Sensorkonfiguration.HLD)
    End Sub

    <Fact>
    Public Sub EEPROM_Schreiben_sendet_W()
        Verbinden()
        Dim vorher As Integer = Protokoll().Split(CChar(vbLf)).Count(Function(z) z.StartsWith("@#W"))
        cls_Sensor.ArbeitsspeicherDesSensorsInEEPROMSchreiben()
        Warten_mit_Nachrichten(300)
        Assert.Equal(vorher + 1, Protokoll().Split(CChar(vbLf)).Count(Function(z) z.StartsWith("@#W")))
    End Sub

    <Fact>
    Public Sub Sensorausgabe_zeigt_die_Entfernung_des_Sensors()
        Dim f As frm_Hauptformular = Verbinden()
        f.tsb_Sensorausgabe.Checked = True
        ' Waits up to 3 s for the first reading of 1400 mm to be shown.
        Warten_mit_Nachrichten(3000, Function() f.lbl_Ausgabe_Entfernung.Text = "1400")
        Assert.Equal("1400", f.lbl_Ausgabe_Entfernung.Text)
        Assert.Equal(FormatNumber(3, 2), f.lbl_Ausgabe_Analog.Text)
        f.tsb_Sensorausgabe.Checked = False
        Assert.Equal("", f.lbl_Ausgabe_Entfernung.Text)
        ' Stopping the output must leave the program's copy on hold.
        Assert.True(Sensorkonfiguration.HLD)
    End Sub

    <Fact>
    Public Sub Direktfenster_prueft_und_sendet_Befehle()
        Dim f As frm_Hauptformular = Verbinden()
        Dim vorher As String = Protokoll()
        f.txt_Eingabe.Text = "@#H300"
        ' H300 must be refused with one message, keep the input and not be sent.
        Dim meldungen As Integer = OfflineTests.Dialoge_schliessen(Sub() Privat(f, "txt_Eingabe_KeyPress", f.txt_Eingabe, New KeyPressEventArgs(ChrW(13))))
        Assert.Equal(1, meldungen)
        Assert.Equal("@#H300", f.txt_Eingabe.Text)
        f.txt_Eingabe.Text = "@#H20"
        Privat(f, "txt_Eingabe_KeyPress", f.txt_Eingabe, New KeyPressEventArgs(ChrW(13)))
        Warten_mit_Nachrichten(300)
        ' An accepted command empties the input box.
        Assert.Equal("", f.txt_Eingabe.Text)
        Assert.Equal(CByte(20), Sensorkonfiguration.SP1_Hysterese)
        Dim neu As String = Protokoll().Substring(vorher.Length)
        Assert.DoesNotContain("H300", neu)
        Assert.Contains("@#H20", neu)
        ' Read back from the sensor itself, not from the program's copy.
        Assert.Equal(CByte(20), Sensormeldung(f).SP1_Hysterese)
        ' The save button sends W, whatever the input box holds.
        f.txt_Eingabe.Text = "@#H33"
        vorher = Protokoll()
        Privat(f, "tsb_Direktfenster_SpeichernDerEinstellung_Click", f, EventArgs.Empty)
        Warten_mit_Nachrichten(300)
        neu = Protokoll().Substring(vorher.Length)
        ' The save button is expected to send W and not the input box's H33.
        Assert.Contains("@#W", neu)
        Assert.DoesNotContain("H33", neu)
    End Sub

    <Fact>
    Public Sub Direktfenster_zeigt_Empfang_im_Modus_NurDirektfenster()
        Dim f As New frm_Hauptformular
        Empfangsmodus = enum_Empfangsmodus.NurDirektfenster
        ' The text is handed straight to the handler; no port is open on this fresh form.
        Privat(f, "sp_Datenempfang_Weiterbehandlung", "P42-T4N")
        Assert.Contains("P42-T4N", f.txt_Direktfenster_Ausgabe.Text)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub Befehlsschlange_behaelt_den_neuesten_Befehl_je_Buchstabe()
        Dim f As New frm_Hauptformular
        Offlinebetrieb = False
        Feld(f, "ÄnderungenAnSensorSenden").SetValue(f, True)
        ' With writing not allowed, Schreiben only queues.
        Feld(f, "DarfInSensorGeschriebenWerden").SetValue(f, False)
        f.Schreiben("Y5")
        f.Schreiben("E3")
        f.Schreiben("y7")
        Dim liste = CType(Feld(f, "Befehlsliste").GetValue(f), List(Of String))
        ' y7 replaces the queued Y5 whatever its case and goes to the end, behind E3.
        Assert.Equal(New String() {"E3", "y7"}, liste.ToArray())
        f.Dispose()
    End Sub

    ' A sensor that does not answer the hold check (port closed) keeps the command queued, and the gate opens again.
    <Fact>
    Public Sub Befehlsschlange_bleibt_offen_wenn_Hold_scheitert()
        OfflineTests.StartdatenLaden()
        Dim f As frm_Hauptformular = UDSProg.My.MyProject.Forms.frm_Hauptformular
        If f.sp IsNot Nothing AndAlso f.sp.IsOpen Then f.sp.Close()
        ' Stopped so that the gate checked below is not opened again by the timer.
        f.timSchreibenInArbeitsspeicherDesSensorsWiederErlauben.Stop()
        Offlinebetrieb = False
        Sensorkonfiguration.AusKonfigurationstring(KonfigurationTests.Zeile)
        Sensorkonfiguration_vor_Änderungen.AusKonfigurationstring(KonfigurationTests.Zeile)
        ' Off hold, so Schreiben must first get the closed port into hold, which fails.
        Sensorkonfiguration.HLD = False
        Feld(f, "ÄnderungenAnSensorSenden").SetValue(f, True)
        Feld(f, "DarfInSensorGeschriebenWerden").SetValue(f, True)
        CType(Feld(f, "Befehlsliste").GetValue(f), List(Of String)).Clear()
        ' The failed hold must give exactly one message.
        Assert.Equal(1, OfflineTests.Dialoge_schliessen(Sub() f.Schreiben("Y5")))
        Assert.True(CBool(Feld(f, "DarfInSensorGeschriebenWerden").GetValue(f)))
        ' The failed command stays queued.
        Assert.Equal(New String() {"Y5"}, CType(Feld(f, "Befehlsliste").GetValue(f), List(Of String)).ToArray())
    End Sub
End Class
