''' <summary>
''' Searches the serial ports for the sensor on first activation, running on the UI thread, and
''' reports the outcome in Ergebnis before closing with DialogResult OK on every path. The saved
''' port is tried first; on each port "D" is sent repeatedly while the shared buffer Empfang, which
''' this form only reads and clears, is scanned until one configuration header arrives four times. A
''' second phase waits for four configuration strings in a row, loads them into Sensorkonfiguration
''' and sends the mode register back with bit 7 set, and a third sends "V" to identify the sensor
''' type.
''' </summary>
Public Class frm_Sensor_suchen

    Dim Verbindung_hergestellt As Boolean
    ''' <summary>
    ''' Activated fires whenever the form regains focus; this flag makes the search run only on the
    ''' first activation.
    ''' </summary>
    Dim wurde_schon_activated As Boolean
    ''' <summary>
    ''' Stays Nothing until a port answers with a valid header, so it doubles as the found-a-sensor
    ''' flag; afterwards it holds that header's register byte as bits.
    ''' </summary>
    Dim RegisterN As BitArray

    ''' <summary>
    ''' Stays -1 until a phase sets an outcome, so if the configuration never arrives the dialog
    ''' closes with this value.
    ''' </summary>
    Friend Ergebnis As enum_SensorSuchenErgebnis = -1

#Region "Formereignisse"

    Private Sub frm_Sensor_suchen_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        If wurde_schon_activated = False Then
            wurde_schon_activated = True
            ' Paints the form before the blocking search loops take over the UI thread.
            Me.Refresh()
            COMPort_initialisieren_und_Sensor_suchen()
        End If
    End Sub
#End Region

    Private Sub COMPort_initialisieren_und_Sensor_suchen()
        Empfangsmodus = enum_Empfangsmodus.Porttest

        Dim SerialPortSuchreihenfolge As New List(Of String)
        ' For example, ports {COM1, COM3, COM5} with saved COM3 give the order {COM3, COM1, COM5};
        ' a saved port that no longer exists leaves the order unchanged.
        SerialPortSuchreihenfolge.AddRange(My.Computer.Ports.SerialPortNames)
        If Programmeinstellungen.COMPort IsNot Nothing AndAlso SerialPortSuchreihenfolge.IndexOf(Programmeinstellungen.COMPort) >= 0 Then
            SerialPortSuchreihenfolge.RemoveAt(SerialPortSuchreihenfolge.IndexOf(Programmeinstellungen.COMPort))
            SerialPortSuchreihenfolge.Insert(0, Programmeinstellungen.COMPort)
        End If
        Dim SerialPort As String = ""

        If frm_Hauptformular.sp Is Nothing Then 'Beim ersten Aufruf wird der COM-Port angelegt.
            frm_Hauptformular.sp = New IO.Ports.SerialPort("COM1", 9600)
            frm_Hauptformular.sp.Encoding = System.Text.Encoding.GetEncoding(437)
        End If

        ' SerialPort is declared outside the loop, so after Exit For it still names the port that
        ' answered, which the captions and LetzerVerwendeterPort use later.
        For Each SerialPort In SerialPortSuchreihenfolge
            Me.Text = Sprache(45) & " " & SerialPort
            pbar.Value = 0
            pbar.Refresh()

            Try 'da COM1 schon existiert, kann der neue Name zugewiesen werden.
                'Zuvor muß die eventuell bestehende Verbindung getrennt werden. Sonst denkt
                'VB.NET, die zu ändernde Portverbindung existiert noch.
                If frm_Hauptformular.sp.IsOpen Then
                    frm_Hauptformular.sp.Close()
                End If
                frm_Hauptformular.sp = New IO.Ports.SerialPort("COM1", 9600)
                frm_Hauptformular.sp.Encoding = System.Text.Encoding.GetEncoding(437)
            Catch ex As Exception
            End Try
            ' PortName can only be changed while the port is closed, which the close and recreate
            ' above ensure.
            frm_Hauptformular.sp.PortName = SerialPort

            Try
                frm_Hauptformular.sp.Open()
            Catch ex As Exception
                MsgBox(ex.Message)
                Continue For
            End Try

            Dim Write_Fehler As Boolean = False
            ' The 100 ms write timeout turns a blocked port into an exception instead of a hang;
            ' -1 restores the infinite timeout for later writes.
            frm_Hauptformular.sp.WriteTimeout = 100
            Try
                frm_Hauptformular.sp.Write(vbCr) 'Test ob bereits eine Verbindung hergestellt werden kann.
            Catch ex As Exception
                Write_Fehler = True
            End Try
            frm_Hauptformular.sp.WriteTimeout = -1

            If Write_Fehler Then
                Continue For
            End If

            ' Clearing the buffer makes only replies from the current port count.
            Empfang.Length = 0

            ' Sends up to 20 "D" requests 200 ms apart, with an extra second after the eleventh,
            ' so a silent port costs about five seconds.
            For i As Integer = 0 To 19
                frm_Hauptformular.SchreibenWirklich("D")
                Threading.Thread.Sleep(200)
                If i = 10 Then
                    Threading.Thread.Sleep(1000)
                End If
                Dim KonfigAnfang As String = EnthältEmpfangVierKorrekteKonfigurationsanfänge()
                If KonfigAnfang <> "" Then
                    ' The header layout is CR, LF, "$", four hex digits, "$", four hex digits,
                    ' "$"; characters 10 and 11 are the last two digits of the second group,
                    ' converted to bits.
                    RegisterN = HexByteString_zu_Bitarray(KonfigAnfang.Substring(10, 2))
                    RegisterN.Item(7) = True 'damit der Sensor in den Kommunikationsverbindungsmodus geht.

                    Threading.Thread.Sleep(200)
                    frm_Hauptformular.SchreibenWirklich("N1")
                    Exit For
                End If
                pbar.Value = i
                ' DoEvents lets a Cancel click run its handler between requests; this is the only
                ' place Ergebnis is checked for Abgebrochen.
                Application.DoEvents()
                If Ergebnis = enum_SensorSuchenErgebnis.Abgebrochen Then
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                    Exit Sub
                End If
            Next i

            If RegisterN IsNot Nothing Then
                Exit For
            End If
        Next SerialPort


        If RegisterN IsNot Nothing Then
            ' Cancel is disabled from here on because the later loops never check for it.
            btnAbbrechen.Enabled = False
            Me.Text = Sprache(98) & " " & SerialPort
            pbar.Value = 0
            Empfang.Length = 0

            For i As Integer = 0 To 19
                frm_Hauptformular.SchreibenWirklich("D")
                Threading.Thread.Sleep(200)
                ' The 228-character window is scanned from the newest end backwards, so with 300
                ' buffered characters the start offset runs from 72 down to 0 and the latest
                ' complete set wins.
                If Empfang.Length >= 228 Then
                    EmpfangAlsString = Empfang.ToString
                    For a As Integer = EmpfangAlsString.Length - 228 To 0 Step -1
                        Konfigurationsstring = enthält_Empfangsstringabschnitt_4_Konfigurationsstrings_hintereinander(EmpfangAlsString.Substring(a, 228))
                        If Konfigurationsstring <> "" Then
                            Empfang.Length = 0
                            Sensorkonfiguration.AusKonfigurationstring(Konfigurationsstring)
                            Bitarray_zu_HexByteString(RegisterN)
                            ' The register bits come from the header found during the port search,
                            ' with bit 7 set, and they replace the parsed mode register before
                            ' being sent back after "N".
                            Sensorkonfiguration.Moderegister2 = RegisterN
                            frm_Hauptformular.SchreibenWirklich("N" & HexByteString_zu_Wert(Bitarray_zu_HexByteString(Sensorkonfiguration.Moderegister2)))
                            Threading.Thread.Sleep(200)
                            ' The snapshot is taken after this change, so it already holds the
                            ' modified register.
                            Sensorkonfiguration_vor_Änderungen = Sensorkonfiguration.klonen
                            LetzerVerwendeterPort = SerialPort
                            Me.Ergebnis = enum_SensorSuchenErgebnis.KonfigWurdeEmpfangen
                            ' Leaves only the offset loop; the check below ends the request loop.
                            Exit For
                        End If
                    Next
                End If

                If Me.Ergebnis = enum_SensorSuchenErgebnis.KonfigWurdeEmpfangen Then
                    Exit For
                End If
                pbar.Value = i
            Next

        Else
            Me.Ergebnis = enum_SensorSuchenErgebnis.KeineAntwort
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Exit Sub
        End If

        If Me.Ergebnis = enum_SensorSuchenErgebnis.KonfigWurdeEmpfangen Then
            pbar.Value = 0
            pbar.Maximum = 9
            Me.Text = Sprache(99) & " " & SerialPort
            Empfang.Length = 0

            For i As Integer = 0 To 9
                frm_Hauptformular.SchreibenWirklich("V")
                Threading.Thread.Sleep(200)
                If i = 10 Then
                    Threading.Thread.Sleep(1000)
                End If
                ' If no type string repeats within ten tries, Ergebnis stays KonfigWurdeEmpfangen.
                Dim Sensortypanfang As String = EnthältEmpfangZweiKorrekteSensortypzeichenfolgen()
                If Sensortypanfang <> "" Then
                    ' IndexOf gives -1 for a name that is not in SensorennamenFENRENOR, and the
                    ' sensor-selection dialog treats -1 as no sensor set.
                    Programmeinstellungen.Sensorkennzahl = SensorennamenFENRENOR.IndexOf(Sensortypanfang)
                    Me.Ergebnis = enum_SensorSuchenErgebnis.NeuerSensor
                    Exit For
                End If
                pbar.Value = i
            Next

        End If

        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Function EnthältEmpfangVierKorrekteKonfigurationsanfänge() As String
        'Sucht die im Empfang enthaltenen gültigen Konfigurations-Anfänge und liefert "" oder die Konfiguration zurück, falls sie 4 mal empfangen wurde.
        Dim HäufigkeitenDieserKonfigurationsanfänge As New Hashtable
        If Empfang.Length < 13 Then
            Return ""
        End If
        EmpfangAlsString = Empfang.ToString
        ' The table is local, so each call recounts the whole buffer from scratch; every offset is
        ' tried, and the first header to reach four identical copies is returned.
        For i As Integer = 0 To EmpfangAlsString.Length - 13
            Dim KonfigAnfang As String = EmpfangAlsString.Substring(i, 13)
            If IstZeichenfolgeKorrekterKonfigurationsanfang(KonfigAnfang) Then    'jetzt muß geprüft werden ob der Anfang als Konfigurationsanfang erlaubt ist
                If HäufigkeitenDieserKonfigurationsanfänge.Item(KonfigAnfang) Is Nothing Then
                    HäufigkeitenDieserKonfigurationsanfänge.Add(KonfigAnfang, 1)
                Else
                    HäufigkeitenDieserKonfigurationsanfänge.Item(KonfigAnfang) = CInt(HäufigkeitenDieserKonfigurationsanfänge.Item(KonfigAnfang)) + 1
                    If CInt(HäufigkeitenDieserKonfigurationsanfänge.Item(KonfigAnfang)) = 4 Then
                        Return KonfigAnfang
                    End If
                End If
            End If
        Next
        Return ""
    End Function

    ''' <summary>
    ''' Uses And rather than AndAlso, so every position is evaluated and the string must have at
    ''' least 13 characters, which the caller's fixed-length Substring provides.
    ''' </summary>
    Private Function IstZeichenfolgeKorrekterKonfigurationsanfang(ByVal Zeichenfolge As String) As Boolean
        'Überprüft, ob die angegebene Zeichenfolge ein korrekter Konfigurationsanfang ist und liefert denentsprechenden Wert .
        Return Zeichenfolge.Chars(0) = ControlChars.Cr And Zeichenfolge.Chars(1) = ControlChars.Lf And
                Zeichenfolge.Chars(2) = "$" And
                ist_Text_eine_Zahl(Zeichenfolge.Chars(3), 16) And
                ist_Text_eine_Zahl(Zeichenfolge.Chars(4), 16) And
                ist_Text_eine_Zahl(Zeichenfolge.Chars(5), 16) And
                ist_Text_eine_Zahl(Zeichenfolge.Chars(6), 16) And
                Zeichenfolge.Chars(7) = "$" And
                ist_Text_eine_Zahl(Zeichenfolge.Chars(8), 16) And
                ist_Text_eine_Zahl(Zeichenfolge.Chars(9), 16) And
                ist_Text_eine_Zahl(Zeichenfolge.Chars(10), 16) And
                ist_Text_eine_Zahl(Zeichenfolge.Chars(11), 16) And
                Zeichenfolge.Chars(12) = "$"
    End Function

    Private Function EnthältEmpfangZweiKorrekteSensortypzeichenfolgen() As String
        'Sucht die im Empfang enthaltenen gültigen Sensortyp-Anfänge und liefert "" oder die Sensortypbezeichnung zurück, falls sie 2 mal empfangen wurde.
        Dim HäufigkeitenDieserSensortypanfänge As New Hashtable
        If Empfang.Length < 21 Then
            Return ""
        End If
        EmpfangAlsString = Empfang.ToString
        ' Uses the same sliding-window count as for configuration headers, but with 21-character
        ' windows and a threshold of two.
        For i As Integer = 0 To EmpfangAlsString.Length - 21
            Dim SensortypAnfang As String = EmpfangAlsString.Substring(i, 21)
            If IstZeichenfolgeKorrekteSensortypzeichenfolge(SensortypAnfang) Then    'jetzt muß geprüft werden ob der Anfang als Sensortypzeichenfolge erlaubt ist
                If HäufigkeitenDieserSensortypanfänge.Item(SensortypAnfang) Is Nothing Then
                    HäufigkeitenDieserSensortypanfänge.Add(SensortypAnfang, 1)
                Else
                    HäufigkeitenDieserSensortypanfänge.Item(SensortypAnfang) = CInt(HäufigkeitenDieserSensortypanfänge.Item(SensortypAnfang)) + 1
                    If CInt(HäufigkeitenDieserSensortypanfänge.Item(SensortypAnfang)) = 2 Then
                        Return KorrekteSensortypbezeichnungErzeugen(SensortypAnfang)
                    End If
                End If
            End If
        Next
        Return ""
    End Function

    ''' <summary>
    ''' Characters 0 to 11 and 17 to 20 must match fixed text, while 12 to 16 may be anything; the
    ''' letter at 12 is what KorrekteSensortypbezeichnungErzeugen reads.
    ''' </summary>
    Private Function IstZeichenfolgeKorrekteSensortypzeichenfolge(ByVal Zeichenfolge As String) As Boolean
        'Überprüft, ob die angegebene Zeichenfolge eine korrekte Sensortypzeichenfolge ist und liefert denentsprechenden Wert .
        Return Zeichenfolge.Substring(0, 12) = "P42-T4N-AD-1" And
                Zeichenfolge.Substring(17, 4) = "0E ("
    End Function

    ''' <summary>
    ''' Cuts the name to 19 characters and inserts the partner letter, so C and D both become "CD"
    ''' and E and F both become "EF"; a "C" at 12, for example, gets "D" inserted at 13. Any other
    ''' letter gives "Nicht bekannt", which the caller looks up like any other name.
    ''' </summary>
    Private Function KorrekteSensortypbezeichnungErzeugen(ByVal Bezeichnung As String) As String
        Dim IDüberarbeitungszeichen As String = Bezeichnung.Substring(12, 1)
        If IDüberarbeitungszeichen = "C" Then
            Return Bezeichnung.Substring(0, 19).Insert(13, "D")
        ElseIf IDüberarbeitungszeichen = "D" Then
            Return Bezeichnung.Substring(0, 19).Insert(12, "C")
        ElseIf IDüberarbeitungszeichen = "E" Then
            Return Bezeichnung.Substring(0, 19).Insert(13, "F")
        ElseIf IDüberarbeitungszeichen = "F" Then
            Return Bezeichnung.Substring(0, 19).Insert(12, "E")
        End If
        Return "Nicht bekannt"
    End Function

#Region "Formularsteuerung"

    Private Sub btnAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        ' Only sets the flag; the port-search loop sees it on its next pass after DoEvents.
        Me.Ergebnis = enum_SensorSuchenErgebnis.Abgebrochen
    End Sub

    Private Sub frm_Sensor_suchen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        btnAbbrechen.Text = Sprache(92)
    End Sub
#End Region

End Class
