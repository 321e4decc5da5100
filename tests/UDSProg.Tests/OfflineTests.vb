Imports System.Drawing
Imports System.Reflection
Imports System.Windows.Forms

' Job 1 (the start's user and sensor data), job 18 (the installer's Commit) and job 4 (offline simulation).
Public Class OfflineTests
    ''' <summary>
    ''' Ends in a separator, since it is handed on below as Anwendungsdatenverzeichnis.
    ''' </summary>
    Friend Shared ReadOnly Zusatzdateien As String = IO.Path.Combine(SpracheTests.Quellordner, "..", "Zusatzdateien") & IO.Path.DirectorySeparatorChar

    ' The start up to the sensor choice, on the shipped data (frm_Hauptformular_Load without the form).
    Friend Shared Sub StartdatenLaden()
        ' Sprache is the first column of the test language file; later asserts compare texts
        ' through it.
        gesamte_Sprachdatei = SpracheTests.Sprachdatei()
        Sprache = gesamte_Sprachdatei.Spalte(0)
        Programmeinstellungen = New cls_Programmeinstellungen
        Programmeinstellungen.laden()
        ' Set before the calls below, which determine the sensors and users after it.
        Anwendungsdatenverzeichnis = Zusatzdateien
        SensorenlisteBestimmen()
        AnwenderBestimmen()
        InformationenAllerAnwenderEinfüllen()
        SensorennamenEinfüllen()
        AnwenderkontaktdatenEinfüllen()
    End Sub

    ' Runs a call that may open modal dialogs, closes each as it opens (or gives it the answer), and gives their number.
    Friend Shared Function Dialoge_schliessen(ByVal Aufruf As Action, Optional ByVal Antwort As Action(Of Form) = Nothing) As Integer
        Dim anzahl As Integer
        ' A Windows Forms timer ticks on this thread's message loop, which ShowDialog keeps
        ' running while Aufruf waits on a modal dialog; so the handler runs between the dialog's
        ' own messages.
        Using tim_Schliessen As New Timer With {.Interval = 200}
            AddHandler tim_Schliessen.Tick, Sub()
                                                ' ToList copies the modal forms first, because
                                                ' closing one changes Application.OpenForms while it
                                                ' would still be enumerated.
                                                For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToList()
                                                    anzahl += 1
                                                    ' With an Antwort the dialog is left to it to answer
                                                    ' and close; every modal form seen at a tick adds
                                                    ' one to anzahl.
                                                    If Antwort Is Nothing Then f.Close() Else Antwort(f)
                                                Next
                                            End Sub
            tim_Schliessen.Start()
            Aufruf()
        End Using
        Return anzahl
    End Function

    <Fact>
    Public Sub Start_liest_Anwender_Sensornamen_Kontaktdaten_und_Sensoren()
        StartdatenLaden()
        Assert.Equal(17, Programmeinstellungen.Anwenderkennzahl)
        Assert.Equal(3, Sensoren.Count)
        Assert.Equal(New String() {"Abstandssensor 6 m", "Niveausensor 2,5 m", "-"}, SensornenamenEingestellterAnwender.ToArray())
        Assert.Equal(3, SensorennamenFENRENOR.Count)
        Assert.Equal("Musterkunde AG", Anwendername)
        Assert.Equal("54321 Beispielstadt", Anwenderort)
        Assert.Equal("technik@musterkunde.example", Anwenderemail)
        ' Changing Sensorkennzahl is expected to change what Sensor returns: 0 is the newer 6 m
        ' sensor, 1 the older one.
        Programmeinstellungen.Sensorkennzahl = 0
        Assert.True(Sensor.IstNeuer)
        Assert.Equal(CShort(6000), Sensor.MaxRange)
        Assert.Equal("Abstandssensor 6 m", Sensor.BezeichnungAnwenderspezifisch)
        Programmeinstellungen.Sensorkennzahl = 1
        Assert.False(Sensor.IstNeuer)
        Assert.Equal("485", Sensor.Interface_)
        Assert.Equal(CByte(2), Sensor.Analogausgang_Spannung_oder_Strom)
    End Sub

    <Fact>
    Public Sub Commit_kopiert_Zusatzdateien_und_meldet_fehlenden_Ordner()
        ' A fresh folder per run, so a left-over source cannot make the copy pass.
        Dim quelle As String = IO.Path.Combine(IO.Path.GetTempPath(), "UDSProgSetup" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(IO.Path.Combine(quelle, "Zusatzdateien"))
        IO.File.WriteAllText(IO.Path.Combine(quelle, "Zusatzdateien", "Probe.txt"), "probe")
        Dim ziel As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "CalroLix GmbH", "UDSProg", "Probe.txt")
        Dim installer As New CustomAction.MyInstallerClass
        installer.Context = New System.Configuration.Install.InstallContext()
        ' The source is given with a trailing separator, as the installer receives it.
        installer.Context.Parameters("source") = quelle & IO.Path.DirectorySeparatorChar
        Try
            ' A working copy must raise no dialog.
            Assert.Equal(0, Dialoge_schliessen(Sub() installer.Commit(New Hashtable)))
            Assert.Equal("probe", IO.File.ReadAllText(ziel))
            IO.File.Delete(ziel)
            ' A source folder that does not exist must give exactly one message and copy nothing.
            installer.Context.Parameters("source") = IO.Path.Combine(quelle, "fehlt") & IO.Path.DirectorySeparatorChar
            Assert.Equal(1, Dialoge_schliessen(Sub() installer.Commit(New Hashtable)))
            Assert.False(IO.File.Exists(ziel))
        Finally
            ' In Finally, so the temporary source goes even when an assert fails.
            IO.Directory.Delete(quelle, True)
        End Try
    End Sub

    <Fact>
    Public Sub Offline_Schieberegler_zeigt_Entfernung_Analogwert_und_Schaltpunkte()
        StartdatenLaden()
        ' SensorFestlegen after "no sensor found" and the choice of the older sensor (current output 0-20 mA,
        ' offset 100, span 2000, switch points 300 and 800 with hysteresis 5, limit switch, NC).
        Offlinebetrieb = True
        Programmeinstellungen.Sensorkennzahl = 1
        Sensorkonfiguration.AusKonfigurationstring(Sensor.Werkseinstellungen)
        Sensorkonfiguration_vor_Änderungen.AusKonfigurationstring(Sensor.Werkseinstellungen)
        Dim f As New frm_Hauptformular
        ' Both are private, so they are called by reflection, in the order SensorFestlegen would
        ' take.
        OnlineTests.Privat(f, "WeiterbehandlungNachFestgelegtemSensor")
        OnlineTests.Privat(f, "Offlinebetrieb_umschalten")
        f.tsb_Sensorausgabe.Checked = True
        f.tb_Entfernung.Value = 1100
        ' At 0-20 mA with offset 100 and span 2000, 1100 mm gives (1100 − 100) / 2000 × 20 = 10
        ' mA; FormatNumber keeps the current culture's decimal sign.
        Assert.Equal("1100", f.lbl_Ausgabe_Entfernung.Text)
        Assert.Equal(FormatNumber(10, 2), f.lbl_Ausgabe_Analog.Text)
        Assert.Equal(Form.DefaultBackColor, f.lbl_Ausgabe_SP1.BackColor)
        f.tb_Entfernung.Value = 302
        ' 302 lies within the 5 mm hysteresis above SP1 at 300, so SP1 is expected yellow while
        ' SP2 at 800 is not.
        Assert.Equal(Color.Yellow, f.lbl_Ausgabe_SP1.BackColor)
        Assert.Equal(Form.DefaultBackColor, f.lbl_Ausgabe_SP2.BackColor)
        f.tb_Entfernung.Value = 20
        ' A distance of 20, below the offset, is expected to show as 0000.
        Assert.Equal("0000", f.lbl_Ausgabe_Entfernung.Text)
        f.tsb_Sensorausgabe.Checked = False
        ' Switching the output off must empty the distance label.
        Assert.Equal("", f.lbl_Ausgabe_Entfernung.Text)
        f.Dispose()
    End Sub

    Private Shared Function AlleControls(ByVal c As Control) As IEnumerable(Of Control)
        ' Depth first: each child, then all of its own children.
        Return c.Controls.Cast(Of Control).SelectMany(Function(k) {k}.Concat(AlleControls(k)))
    End Function

    ' Job 11: the list saved before any reading and once more, through the save dialog.
    <Fact>
    Public Sub Messwertliste_speichern_vor_dem_ersten_Messwert_und_noch_einmal()
        StartdatenLaden()
        ' A fresh folder for each run, so neither file exists before it is saved.
        TempVz = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N"))).FullName & IO.Path.DirectorySeparatorChar
        Dim f As New frm_Hauptformular
        For Each datei As String In {TempVz & "erste.csv", TempVz & "zweite.csv"}
            ' The same form saves twice, first before any reading; the dialog is answered by
            ' typing the file name and pressing its accept button.
            Dialoge_schliessen(Sub() OnlineTests.Privat(f, "btn_Messwerte_speichern_Liste_speichern_Click", f, EventArgs.Empty),
                               Sub(dlg)
                                   ' Takes the first editable combo box in the dialog as the
                                   ' file-name box.
                                   AlleControls(dlg).OfType(Of ComboBox).First(Function(k) k.DropDownStyle = ComboBoxStyle.DropDown).Text = datei
                                   CType(dlg.AcceptButton, Button).PerformClick()
                               End Sub)
            ' Each file must start with the two column headings, even with no readings.
            Assert.StartsWith(Sprache(60) & ";" & Sprache(61), IO.File.ReadAllText(datei))
        Next
        f.Dispose()
    End Sub

    ' Job 3: a saved sensor number beyond the list falls back to the first sensor.
    <Fact>
    Public Sub Sensorwahl_mit_gespeicherter_Nummer_ausserhalb_der_Liste()
        StartdatenLaden()
        Programmeinstellungen = New cls_Programmeinstellungen
        ' 9 lies beyond the three sensors of the shipped list.
        cls_Programmeinstellungen.Einstellung_speichern("Sensor", "9")
        Dim wahl As New frm_Sensor_Wählen
        wahl.Initialisierung()
        Assert.Equal(0, wahl.lb_Sensoren.SelectedIndex)
        Assert.Equal(0, wahl.AusgewählterSensor)
        ' Restores the saved choice so later tests start on the first sensor.
        cls_Programmeinstellungen.Einstellung_speichern("Sensor", "0")
        wahl.Dispose()
    End Sub

    ' Job 6: a switch point shows positions up to 1.2 times the sensor range, and NO/NC as displayed.
    <Fact>
    Public Sub Schaltpunkt_zeigt_Position_und_Schaltart_der_Konfiguration()
        Dim sp As New uc_Schaltpunkt With {._Art = uc_Schaltpunkt.enum_Art.Schaltpunkt}
        Dim gemeldet As New List(Of Boolean)
        AddHandler sp.Schaltpunkt_Öffner_oder_Schließer_geändert, Sub(wert) gemeldet.Add(wert)
        ' The first call only sets a known state; clearing the list keeps just the events of the
        ' change to True.
        sp.Konfiguration_darstellen(False, 500, 10, False)
        gemeldet.Clear()
        sp.Konfiguration_darstellen(True, 500, 10, False)
        Assert.True(gemeldet.Count > 0 And gemeldet.All(Function(w) w))
        sp.Initialisierung_nach_Sensoränderung(10000)
        ' With range 10000, 11000 lies within 1.2 × 10000 = 12000 and must be shown unchanged.
        sp.Konfiguration_darstellen(True, 11000, 10, False)
        Assert.Equal(11000D, sp.nud_Position.Value)
        sp.Initialisierung_nach_Sensoränderung(2500)
        ' The maximum follows the range: 2500 × 1.2 = 3000.
        Assert.Equal(3000D, sp.nud_Position.Maximum)
        sp.Dispose()
    End Sub
End Class
