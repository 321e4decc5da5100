' Holds the program's shared state and helpers for reading, editing and writing the configuration
' of a sensor reached over a serial link. Settings come from the registry, user and sensor lists
' from data files, and UI texts from a semicolon CSV. cls_Sensorkonfiguration decodes the sensor's
' 55-character hex configuration string into bytes and bit registers. It writes changes back as
' single-letter commands through frm_Hauptformular.SchreibenWirklich, then polls the shared
' Empfang buffer until a matching configuration echo arrives. The module-level globals
' Sensorkonfiguration, Sensorkonfiguration_vor_Änderungen, Empfang and Empfangsmodus are shared by
' all these routines. Several small WinForms controls record whether a value change came from the
' user or from code.
Imports System.IO
Imports System.Text
Imports System.Threading
Imports Microsoft.Win32
Imports System.Diagnostics

Module mod_Haupt
    ''' <summary>
    ''' ANSI Win32 entry point for writing a key/value pair into an INI-style file.
    ''' </summary>
    Public Declare Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" (ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Short
    ''' <summary>
    ''' In-memory table of a semicolon-separated file, indexed as Spalten(column, line), where line
    ''' numbers match the file's line numbers.
    ''' </summary>
    Friend Class cls_CSVDatei
        Friend Überschriften() As String
        Friend Spalten(,) As String
        Private Zeilenlänge As Integer
        Friend Sub laden_aus_Datei(ByVal CSVDatei As String)
            ' Code page 1252 decides how bytes above 127 become characters. LF is removed and CR
            ' is kept as the only separator, so CRLF files split into clean lines.
            Dim loc_Text As String = My.Computer.FileSystem.ReadAllText(CSVDatei, System.Text.Encoding.GetEncoding(1252)).Replace(Constants.vbLf, "")
            'In Zeilen einteilen
            Dim loc_Zeilen() As String = loc_Text.Split((New Char() {Constants.vbCr}))
            ' Counts every line, including the header and a trailing empty line produced by a
            ' final line break.
            Zeilenlänge = loc_Zeilen.Length
            Überschriften = loc_Zeilen(0).Split((New Char() {";"}))
            ' The column count comes from the header alone. A data line with more fields than the
            ' header throws IndexOutOfRange at the inner assignment.
            ReDim Spalten(Überschriften.Length - 1, Zeilenlänge - 1)
            'Einzelne Spalten der Überschriftenzeile versehen
            For i As Integer = 1 To loc_Zeilen.Length - 1
                'Einzelene Spalten in der Datenzeile versehen
                Dim loc_Spalten() As String = loc_Zeilen(i).Split((New Char() {";"}))
                For s As Integer = 0 To loc_Spalten.Length - 1
                    Spalten(s, i) = loc_Spalten(s)
                Next
            Next
        End Sub
        ''' <summary>
        ''' Builds one column with an extra Nothing in front, so element k+1 is line k. For example,
        ''' with a header and two data lines, elements 0 and 1 are Nothing, element 2 is the first
        ''' data line and element 3 is the second.
        ''' </summary>
        Friend Function Spalte(ByVal Spaltennummer As Integer) As String()
            Dim loc_Spalte As New List(Of String)
            loc_Spalte.Add(Nothing)
            For i As Integer = 0 To Zeilenlänge - 1
                loc_Spalte.Add(Spalten(Spaltennummer, i))
            Next
            Return loc_Spalte.ToArray
        End Function
    End Class

    ''' <summary>
    ''' Program settings loaded from HKEY_CURRENT_USER\Software\UDSProg, together with the selected
    ''' sensor index.
    ''' </summary>
    Public Class cls_Programmeinstellungen
        ''' <summary>
        ''' -1 means no sensor has been selected yet.
        ''' </summary>
        Private mySensorkennzahl As Integer = -1
        Friend Sensoradressierung As Byte
        Friend COMPort As String
        Friend mySprache As Integer
        Friend BigTest As Integer
        Friend Testmode As Boolean
        Friend Anwenderkennzahl As Integer
        ''' <summary>
        ''' Setting the index also selects the global Sensor object, so Sensor always follows this
        ''' value.
        ''' </summary>
        Friend Property Sensorkennzahl As Integer
            Get
                Return mySensorkennzahl
            End Get
            Set(ByVal value As Integer)
                mySensorkennzahl = value
                ' The bound check uses the count of the user's sensor names but indexes Sensoren,
                ' so both lists must line up entry by entry. Any value outside 0..Count-1,
                ' including -1, takes the Else branch.
                If mySensorkennzahl > -1 And mySensorkennzahl <= SensornenamenEingestellterAnwender.Count - 1 Then
                    Sensor = Sensoren(mySensorkennzahl)
                Else
                    ' Shows the rejected index between two UI texts and then terminates the whole
                    ' application with End.
                    MsgBox(Sprache(262) & Programmeinstellungen.Sensorkennzahl & Sprache(263))
                    End
                End If
            End Set
        End Property
        ''' <summary>
        ''' Loads the address byte, the port and the UI language index from the registry, creating
        ''' the key first if it is missing.
        ''' </summary>
        Friend Sub laden()
            ' Creating the key up front lets the following OpenSubKey return a key instead of
            ' Nothing.
            If Registry.CurrentUser.OpenSubKey("Software\UDSProg") Is Nothing Then
                Registry.CurrentUser.CreateSubKey("Software\UDSProg")
            End If
            Dim loc_UDSProg_Schlüssel As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\UDSProg")
            ' GetValue returns Object and is converted implicitly to Byte, so a missing value
            ' becomes 0.
            Sensoradressierung = loc_UDSProg_Schlüssel.GetValue("Sensoradressierung")
            ' For a Byte, comparing with Nothing means comparing with 0, so both a missing value
            ' and a stored 0 fall back to &H23.
            If Sensoradressierung = Nothing Then
                Sensoradressierung = &H23
            End If
            ' The stored port value is only the part after "COM", e.g. a stored 3 gives "COM3".
            ' Without a stored value COMPort stays Nothing.
            If Not loc_UDSProg_Schlüssel.GetValue("Port") Is Nothing Then
                COMPort = "COM" & loc_UDSProg_Schlüssel.GetValue("Port").ToString
            End If
            'Sprache der Benutzeroberfläche abfragen
            Dim loc_Sprache As String = CStr(loc_UDSProg_Schlüssel.GetValue("Sprache"))
            If Not loc_Sprache Is Nothing Then
                ' A language entry with any non-digit character, like a missing entry, leaves
                ' mySprache at -1.
                If ist_Text_eine_Dezimalzahl(loc_Sprache) Then
                    mySprache = CInt(loc_Sprache)
                Else
                    mySprache = -1
                End If
            Else
                mySprache = -1
            End If
        End Sub
        ''' <summary>
        ''' Reads one value as text. It relies on laden having created the key, because OpenSubKey
        ''' returns Nothing for a missing key.
        ''' </summary>
        Friend Shared Function Einstellung_laden(ByVal Schlüsselname As String) As String
            Dim loc_Registrierungsschlüssel As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\UDSProg")
            Return CStr(loc_Registrierungsschlüssel.GetValue(Schlüsselname))
        End Function
        ''' <summary>
        ''' Writes to the same key as laden, since registry key names are case-insensitive.
        ''' </summary>
        Public Shared Sub Einstellung_speichern(ByVal Key As String, ByVal Value As String)
            Registry.SetValue("HKEY_CURRENT_USER\Software\UDSPROG", Key, Value)
        End Sub
    End Class

    ''' <summary>
    ''' One sensor configuration. It can be parsed from the sensor's hex echo, compared with the
    ''' global baseline Sensorkonfiguration_vor_Änderungen, sent back as commands, or saved and
    ''' loaded as a command list file. BitArray index 0 is the most significant bit and index 7 the
    ''' least, as produced by HexByteString_zu_Bitarray.
    ''' </summary>
    Public Class cls_Sensorkonfiguration
        '- werden die einzelnen Sensoreinstellungen im Datenteil der Konfigurationsdatei
        '  gespeichert,
        '  alle anderen Variablen dieses Moduls enthalten Nebeninformationen, die nur
        '  für diesen Modul brauchbar sind
        'Steigungsabgleich
        Friend Steigungsabgleich As Byte
        'Offsetabgleich
        Friend Offsetabgleich As Byte
        'Zykluszeit und Fenster
        Friend Zykluszeit_und_Fenster As BitArray
        ''' <summary>
        ''' The upper five bits hold the cycle time as a one-hot pattern, which the getter maps to a
        ''' code byte. For example, hex "40" gives the bits 01000000, whose first five characters
        ''' "01000" return &amp;H40. An all-zero prefix returns &amp;H4.
        ''' </summary>
        Friend Property Zykluszeit As Byte
            Get
                Select Case Bitarray_zu_String(Zykluszeit_und_Fenster).Substring(0, 5)
                    Case "10000"
                        Return &H80
                    Case "01000"
                        Return &H40
                    Case "00100"
                        Return &H20
                    Case "00010"
                        Return &H10
                    Case "00001"
                        Return &H8
                    Case "00000"
                        Return &H4
                End Select
            End Get
            Set(ByVal value As Byte)
                ' Clears all five cycle bits before setting at most one. A value of &H4, or any
                ' unlisted value, therefore leaves the prefix "00000".
                For i As Byte = 0 To 4
                    Zykluszeit_und_Fenster(i) = False
                Next
                Select Case value
                    Case &H80
                        Zykluszeit_und_Fenster(0) = True
                    Case &H40
                        Zykluszeit_und_Fenster(1) = True
                    Case &H20
                        Zykluszeit_und_Fenster(2) = True
                    Case &H10
                        Zykluszeit_und_Fenster(3) = True
                    Case &H8
                        Zykluszeit_und_Fenster(4) = True
                End Select
            End Set
        End Property
        ''' <summary>
        ''' The lower three bits (indices 5 to 7) hold log2 of the window width. Index 7 is the
        ''' least significant of the three.
        ''' </summary>
        Friend Property Fensterbreite As Byte
            Get
                ' An all-zero field is read as 32, not as 2^0.
                If Not Zykluszeit_und_Fenster(5) And Not Zykluszeit_und_Fenster(6) And Not Zykluszeit_und_Fenster(7) Then
                    Return 32
                Else
                    ' For example, bits 5..7 = 0,1,1 give Bitarray_zu_Byte = 3, so the width is
                    ' 2^3 = 8.
                    Return CByte(2 ^ (Bitarray_zu_Byte(New BitArray(New Boolean() {Zykluszeit_und_Fenster(5), Zykluszeit_und_Fenster(6), Zykluszeit_und_Fenster(7)}))))
                End If
            End Get
            Set(ByVal value As Byte)
                ' Writes only on a real change, so setting 32 while the field is all zero keeps
                ' the zero field.
                If Not Fensterbreite = value Then
                    Dim loc_BitArray_Fensterbreite As BitArray
                    ' Converts the width into a byte via Math.Log and a hex string. For example,
                    ' 32 gives Log = 5, which gives "05" and the bits 00000101, so indices 5..7
                    ' become 1,0,1 and read back as 2^5 = 32. Widths that are not powers of two
                    ' are rounded by CByte.
                    loc_BitArray_Fensterbreite = HexByteString_zu_Bitarray(Wert_zu_HexString(CByte(Math.Log(value, 2))))
                    ' Only the lowest three bits of the computed byte are copied, so the
                    ' cycle-time bits 0 to 4 stay untouched.
                    Zykluszeit_und_Fenster(5) = loc_BitArray_Fensterbreite(5)
                    Zykluszeit_und_Fenster(6) = loc_BitArray_Fensterbreite(6)
                    Zykluszeit_und_Fenster(7) = loc_BitArray_Fensterbreite(7)
                End If
            End Set
        End Property
        'Sendezeit
        Friend Sendezeit As Byte
        'Underrange
        Friend Underrange As Byte
        'Adresse
        Friend Adresse As Byte
        'Einrastzähler
        Friend Einrastzähler As Byte
        'Ausrastzähler
        Friend Ausrastzähler As Byte
        'Over Range Zähler
        Friend Over_Range_Zähler As Byte
        'Spezielle Funkion
        Friend spezielle_Funktion As Byte
        'SP1 Hysterese
        Friend SP1_Hysterese As Byte
        'SP2 Hysterese
        Friend SP2_Hysterese As Byte
        'SP1 Position
        Friend SP1_Position As Int16
        'SP2 Position
        Friend SP2_Position As Int16
        'Analogausgang_Offset
        Friend Analogausgang_Offset As Short
        'Analogausgang_Spanne
        Friend Analogausgang_Spanne As Short
        'Moderegister_1:
        'Bit 0 UDS V2.0 Atmungstauglichkeit
        '                 0=kein Grenztaster
        '                 1= Grenztaster
        Friend Moderegister1 As BitArray
        ''' <summary>
        ''' The flag properties below read and write single indices of Moderegister1. They need
        ''' Moderegister1 to exist, which AusKonfigurationstring, aus_Befehlsliste or klonen ensure.
        ''' </summary>
        Friend Property Schaltpunkte_Art As Boolean
            Get
                Return Moderegister1(0)
            End Get
            Set(ByVal value As Boolean)
                Moderegister1(0) = value
            End Set
        End Property
        'Bit 1 UDS V2.0 Parallel-Modus
        '                0=RS232-Schnittstelle nutzbar
        '                1=RS232-Schnittstelle nicht nutzbar(invertierter
        '                  Status AS2)
        Friend Property serielle_Ausgabe_abschalten As Boolean
            Get
                Return Moderegister1(1)
            End Get
            Set(ByVal value As Boolean)
                Moderegister1(1) = value
            End Set
        End Property
        'Bit 2 UDS V2.0 Vorderflanken- oder Hinterflankentrigger"
        Friend Property Hinterflanken_oder_Vorderflankentrigger As Boolean
            Get
                Return Moderegister1(2)
            End Get
            Set(ByVal value As Boolean)
                Moderegister1(2) = value
            End Set
        End Property
        'Bit 3 Analogausgang invertiert (nur UDS-A, UDS-M)
        Friend Property Analogausgang_invertiert As Boolean
            Get
                Return Moderegister1(3)
            End Get
            Set(ByVal value As Boolean)
                Moderegister1(3) = value
            End Set
        End Property
        'Bit 4 UDS V2.0 Mittelwertbildung
        '                 0=schwimmender Mittelwert
        '                 1=kein Mittelwert
        Friend Property Mittelwertbildung_ausschalten As Boolean
            Get
                Return Moderegister1(4)
            End Get
            Set(ByVal value As Boolean)
                Moderegister1(4) = value
            End Set
        End Property
        'Bit 5 Funktion Schaltpunkt 2 Schließer(0)/Öffner(1)
        '                (nur UDS-S, UDS-M, UDS-I)
        'Bit 6 Funktion Schaltpunkt 1 Schließer(0)/Öffner(1)
        '                (nur UDS-S, UDS-M, UDS-I)
        Friend Property SP1_Schließer As Boolean
            Get
                ' Switching point 1 uses index 6 and switching point 2 uses index 5 of the
                ' register.
                Return Moderegister1(6)
            End Get
            Set(ByVal value As Boolean)
                Moderegister1(6) = value
            End Set
        End Property
        Friend Property SP2_Schließer As Boolean
            Get
                Return Moderegister1(5)
            End Get
            Set(ByVal value As Boolean)
                Moderegister1(5) = value
            End Set
        End Property
        'Bit 7 Funktion UDS UDS V2.0 Ausgabeart am seriellen Port
        '                0=nur numerische Ausgabe(Quittierung)
        '                       (kein Kontrollausgabe bei Verstellung)
        '                1=numerische und binäre Ausgabe
        Friend Property Ausgabeart_am_seriellen_Port() As Boolean
            Get
                Return Moderegister1(7)
            End Get
            Set(ByVal value As Boolean)
                Moderegister1(7) = value
            End Set
        End Property
        'Moderegister_2:
        'Bit 0 UDS V2.0 Schaltkontakte
        '               0= Kontakte setzen
        '               1= Meßwert + Wasserwaage auf Schaltkontakten
        Friend Moderegister2 As BitArray
        ''' <summary>
        ''' Creates an all-false 8-bit register, for when no configuration has been parsed yet.
        ''' </summary>
        Friend Sub Moderegister2_initialisieren()
            Moderegister2 = New BitArray(8)
        End Sub
        ''' <summary>
        ''' Like Moderegister1, the flags on Moderegister2 throw if the register was never created.
        ''' Hysterese_Maßeinheit is the only one that checks for this.
        ''' </summary>
        Friend Property Schalterzustand_oder_Abstand_senden() As Boolean
            Get
                Return Moderegister2(0)
            End Get
            Set(ByVal value As Boolean)
                Moderegister2(0) = value
            End Set
        End Property
        'Bit 1 nur UDS A und UDS M:
        '          Trackingmode: A -> kein Trackingmode, M TSM
        Friend Property TSM() As Boolean
            Get
                Return Moderegister2(1)
            End Get
            Set(ByVal value As Boolean)
                Moderegister2(1) = value
            End Set
        End Property
        'Bit 3 UDS V2.0 Hysteresemaßeinheit
        '            0=Millimeter
        '            1=Inch
        Friend Property Hysterese_Maßeinheit As Integer 'Int<-1, 1>
            Get
                ' Returns -1 while no register exists, 0 for millimetres and 1 for inches.
                If Moderegister2 Is Nothing Then
                    Return -1
                Else
                    If Not Moderegister2(3) Then
                        Return 0
                    Else
                        Return 1
                    End If
                End If
            End Get
            Set(ByVal value As Integer)
                ' Any value other than 1, including -1, stores the millimetre state.
                If value = 1 Then
                    Moderegister2(3) = True
                Else
                    Moderegister2(3) = False
                End If
            End Set
        End Property
        'Bit 4 UDS V2.0 Temperaturkompensation
        '                0=ein(keine Speicherung)
        '                1=aus(Temperaturkompensation einspeichern)
        Friend Property keine_Temperaturkompensation() As Boolean
            Get
                Return Moderegister2(4)
            End Get
            Set(ByVal value As Boolean)
                Moderegister2(4) = value
            End Set
        End Property
        'Bit 5 UDS V2.0 Null Epunkt als lebender Wert
        '              0=Nullpunkt wird nicht als lebender Wert gesehen
        '              1=Nullpunkt wird als normaler Wert gesehen
        Friend Property lebender_Nullpunkt() As Boolean
            Get
                Return Moderegister2(5)
            End Get
            Set(ByVal value As Boolean)
                Moderegister2(5) = value
            End Set
        End Property
        'Bit 6= UDS A und M: Status Trackingmode: UDS_M -> Trackingmode if,
        '                    UDS_A -> Rücksetzen des Trackingmodes
        Friend Property SCS() As Boolean
            Get
                Return Moderegister2(6)
            End Get
            Set(ByVal value As Boolean)
                Moderegister2(6) = value
            End Set
        End Property
        'Bit7 1=Sensor ist in Hold geschaltet, 0=Sensor ist im Run-mode
        Friend Property HLD() As Boolean
            Get
                ' Index 7 is the least significant bit of the register byte. With only this flag
                ' set, the register is sent as "N1".
                Return Moderegister2(7)
            End Get
            Set(ByVal value As Boolean)
                Moderegister2(7) = value
            End Set
        End Property
        ''' <summary>
        ''' Expects the echo layout of eleven groups, each "$" plus four hex digits (55 characters).
        ''' Groups start at 0, 5, 10 … 50. A byte pair sits in one group, and each Int16 fills a
        ''' whole group.
        ''' </summary>
        Friend Sub AusKonfigurationstring(ByVal Konfigurationstring As String)
            ' Characters 1-2 and 3-4 are the two bytes of the first group.
            Steigungsabgleich = HexByteString_zu_Wert(Konfigurationstring.Substring(1, 2))
            Offsetabgleich = HexByteString_zu_Wert(Konfigurationstring.Substring(3, 2))
            ' The mode registers share the second group. The cycle and window bits sit in the
            ' first half of the third group.
            Moderegister1 = HexByteString_zu_Bitarray(Konfigurationstring.Substring(6, 2))
            Moderegister2 = HexByteString_zu_Bitarray(Konfigurationstring.Substring(8, 2))
            Zykluszeit_und_Fenster = HexByteString_zu_Bitarray(Konfigurationstring.Substring(11, 2))
            Sendezeit = HexByteString_zu_Wert(Konfigurationstring.Substring(13, 2))
            Underrange = HexByteString_zu_Wert(Konfigurationstring.Substring(16, 2))
            Adresse = HexByteString_zu_Wert(Konfigurationstring.Substring(18, 2))
            Einrastzähler = HexByteString_zu_Wert(Konfigurationstring.Substring(21, 2))
            Ausrastzähler = HexByteString_zu_Wert(Konfigurationstring.Substring(23, 2))
            Over_Range_Zähler = HexByteString_zu_Wert(Konfigurationstring.Substring(26, 2))
            spezielle_Funktion = HexByteString_zu_Wert(Konfigurationstring.Substring(28, 2))
            SP1_Hysterese = HexByteString_zu_Wert(Konfigurationstring.Substring(31, 2))
            SP2_Hysterese = HexByteString_zu_Wert(Konfigurationstring.Substring(33, 2))
            ' Four hex digits are read as a signed 16-bit value, so "FFFF" becomes -1.
            SP1_Position = HexInt16String_zu_Wert(Konfigurationstring.Substring(36, 4))
            SP2_Position = HexInt16String_zu_Wert(Konfigurationstring.Substring(41, 4))
            Analogausgang_Offset = HexInt16String_zu_Wert(Konfigurationstring.Substring(46, 4))
            Analogausgang_Spanne = HexInt16String_zu_Wert(Konfigurationstring.Substring(51, 4))
        End Sub
        ''' <summary>
        ''' Puts the sensor into hold and confirms it from the echo. Returns True at once if HLD is
        ''' already set. Returns False when Moderegister2 does not exist, since the function then
        ''' ends without a Return.
        ''' </summary>
        Friend Function Sensor_in_Hold_schalten() As Boolean
            If Not Moderegister2 Is Nothing Then
                If HLD Then
                    Return True
                Else
                    'Ausgabe kurz abschalten, sonst verursacht es Chaos in der logischen 
                    'Reihenfolge des Empfangens -> Sensor vom Display abkoppeln
                    frm_Hauptformular.tsb_Sensorausgabe.Enabled = False
                    ' Sets HLD on this object and on the global baseline together. This keeps
                    ' Moderegister2 equal in both, so the hold state alone is not counted as a
                    ' user change by ist_keine_Einstellung_geändert_worden.
                    HLD = True
                    Sensorkonfiguration_vor_Änderungen.HLD = True
                    Dim Erfolg As Boolean = HoldSchaltungPrüfen()
                    If Not Erfolg Then
                        MsgBox(Sprache(270), MsgBoxStyle.Exclamation)
                        ' On failure both copies go back to run, matching what the sensor last
                        ' reported.
                        HLD = False
                        Sensorkonfiguration_vor_Änderungen.HLD = False
                    End If
                    ' The output button is re-enabled on both outcomes, before returning.
                    frm_Hauptformular.tsb_Sensorausgabe.Enabled = True
                    Return Erfolg
                End If
            End If
        End Function
        ''' <summary>
        ''' Sends the current Moderegister2 followed by "D" up to 40 times. It returns True as soon
        ''' as a received configuration has HLD set, and False after the 40th attempt.
        ''' </summary>
        Private Function HoldSchaltungPrüfen() As Boolean
            ' Start delay in milliseconds. It grows by 5% per attempt, 100, 105, 110 … up to about
            ' 670 at the 40th, so a failure takes roughly 24 seconds of waiting.
            Dim WartezeitArbeitINFO As Double = 100
            ' The previous receive mode is saved here and restored on both return paths. Porttest
            ' is used while the loop owns Empfang.
            Dim loc_Empfangsmodus_zwischenzeitlich_gespeichert As enum_Empfangsmodus = Empfangsmodus
            Empfangsmodus = enum_Empfangsmodus.Porttest
            ' Clears the shared receive buffer so that only answers to these commands are
            ' examined.
            Empfang.Length = 0
            Dim Inf_Nummer As Integer = 0
' Each jump back to this label is one further attempt, counted in Inf_Nummer.
Zurück:
            ' The register is sent as its decimal value after "N", e.g. only HLD set gives "N1".
            frm_Hauptformular.SchreibenWirklich("N" & HexByteString_zu_Wert(Bitarray_zu_HexByteString(Moderegister2)))
            Warten(CInt(WartezeitArbeitINFO))
            frm_Hauptformular.SchreibenWirklich("D")
            Warten(CInt(WartezeitArbeitINFO))
            ' Processes pending window messages before Empfang is inspected.
            Application.DoEvents()
            Inf_Nummer += 1
            WartezeitArbeitINFO *= 1.05
            ' 114 characters are two full echoes of 55 characters, each followed by CRLF.
            If Empfang.Length >= 114 Then
                EmpfangAlsString = Empfang.ToString
                Try
                    ' Scans from the newest possible window backwards, so the latest complete pair
                    ' of echoes is tried first.
                    For i As Integer = Empfang.Length - 114 To 0 Step -1
                        Dim empf_String As String = enthält_Empfangsstringabschnitt_2_Konfigurationsstrings_hintereinander(EmpfangAlsString.Substring(i, 114))
                        If Not empf_String = "" Then
                            'Sensorempfang geplant, also von eventuellen Info-Werten säubern
                            Empfang.Length = 0
                            Dim empf_Sensorkonfiguration As New cls_Sensorkonfiguration
                            empf_Sensorkonfiguration.AusKonfigurationstring(empf_String)
                            ' Only the first echo of the pair is parsed. Its HLD flag decides
                            ' success.
                            If empf_Sensorkonfiguration.HLD Then
                                'Ziel erreicht
                                Empfangsmodus = loc_Empfangsmodus_zwischenzeitlich_gespeichert
                                Return True
                            End If
                        End If
                    Next
                Catch ex As Exception
                End Try
            End If
            ' The attempt limit is fixed at 40, and the saved receive mode is restored before
            ' giving up.
            If Inf_Nummer = 40 Then
                Empfangsmodus = loc_Empfangsmodus_zwischenzeitlich_gespeichert
                Return False
            Else
                GoTo Zurück
            End If
        End Function
        ''' <summary>
        ''' Sends each field that differs from the reference and repeats until the echo matches this
        ''' object. On success the caller's variable is replaced with a copy of this object. Returns
        ''' False after 40 attempts.
        ''' </summary>
        Friend Function InArbeitsspeicherDesSensorsSchreiben(ByRef KonfigurationVorÄnderungen As cls_Sensorkonfiguration) As Boolean
            'im Arbeitsspeicher des Sensors muss die Sensorkonfiguration neu abgefragt werden, da der Sensor nur Daten, 
            'die sich im Arbeitsspeicher befinden immer wieder ausgibt
            Dim Inf_Nummer As Integer
            ' Works on a copy so that the caller's reference is only replaced after confirmed
            ' success.
            Dim klonSensorkonfiguration As cls_Sensorkonfiguration = KonfigurationVorÄnderungen.klonen
            Dim WartezeitArbeitINFO As Double = 100
            Dim loc_Empfangsmodus_zwischenzeitlich_gespeichert As enum_Empfangsmodus = Empfangsmodus
            Empfangsmodus = enum_Empfangsmodus.Porttest
            Empfang.Length = 0
' In each pass, only the fields that still differ from the clone are re-sent. After an echo is
' parsed, the clone holds what the sensor reported, so only values it did not take are repeated.
Zurück:
            ' Bit registers are sent as decimal bytes, and numeric fields as decimal text. Each
            ' command is followed by a 200 ms wait in Schreiben_und_warten.
            If Not sind_Bitarrays_gleich(Zykluszeit_und_Fenster, klonSensorkonfiguration.Zykluszeit_und_Fenster) Then
                Schreiben_und_warten("C" & HexByteString_zu_Wert(Bitarray_zu_HexByteString(Zykluszeit_und_Fenster)))
            End If
            If Not Underrange = klonSensorkonfiguration.Underrange Then
                Schreiben_und_warten("U" & CStr(Underrange))
            End If
            If Not Adresse = klonSensorkonfiguration.Adresse Then
                Schreiben_und_warten("A" & CStr(Adresse))
            End If
            If Not Sendezeit = klonSensorkonfiguration.Sendezeit Then
                Schreiben_und_warten("L" & CStr(Sendezeit))
            End If
            If Not Offsetabgleich = klonSensorkonfiguration.Offsetabgleich Then
                Schreiben_und_warten("X" & CStr(Offsetabgleich))
            End If
            If Not Steigungsabgleich = klonSensorkonfiguration.Steigungsabgleich Then
                Schreiben_und_warten("Y" & CStr(Steigungsabgleich))
            End If
            If Not Einrastzähler = klonSensorkonfiguration.Einrastzähler Then
                Schreiben_und_warten("E" & CStr(Einrastzähler))
            End If
            If Not Ausrastzähler = klonSensorkonfiguration.Ausrastzähler Then
                Schreiben_und_warten("T" & CStr(Ausrastzähler))
            End If
            If Not Over_Range_Zähler = klonSensorkonfiguration.Over_Range_Zähler Then
                Schreiben_und_warten("R" & CStr(Over_Range_Zähler))
            End If
            If Not sind_Bitarrays_gleich(Moderegister1, klonSensorkonfiguration.Moderegister1) Then
                Schreiben_und_warten("M" & HexByteString_zu_Wert(Bitarray_zu_HexByteString(Moderegister1)))
            End If
            If Not sind_Bitarrays_gleich(Moderegister2, klonSensorkonfiguration.Moderegister2) Then
                Schreiben_und_warten("N" & HexByteString_zu_Wert(Bitarray_zu_HexByteString(Moderegister2)))
            End If
            If Not Analogausgang_Offset = klonSensorkonfiguration.Analogausgang_Offset Then
                Schreiben_und_warten("O" & CStr(Analogausgang_Offset))
            End If
            If Not Analogausgang_Spanne = klonSensorkonfiguration.Analogausgang_Spanne Then
                Schreiben_und_warten("S" & CStr(Analogausgang_Spanne))
            End If
            If Not SP1_Position = klonSensorkonfiguration.SP1_Position Then
                Schreiben_und_warten("1" & CStr(SP1_Position))
            End If
            If Not SP2_Position = klonSensorkonfiguration.SP2_Position Then
                Schreiben_und_warten("2" & CStr(SP2_Position))
            End If
            If Not SP1_Hysterese = klonSensorkonfiguration.SP1_Hysterese Then
                Schreiben_und_warten("H" & CStr(SP1_Hysterese))
            End If
            If Not SP2_Hysterese = klonSensorkonfiguration.SP2_Hysterese Then
                Schreiben_und_warten("G" & CStr(SP2_Hysterese))
            End If
            ' "D" is sent once per attempt, after the changes.
            frm_Hauptformular.SchreibenWirklich("D")
            Warten(CInt(WartezeitArbeitINFO))
            Application.DoEvents()
            Inf_Nummer += 1
            ' The delay grows by 10% per attempt, so 40 attempts add up to roughly 44 seconds of
            ' waiting, plus 200 ms for each re-sent command.
            WartezeitArbeitINFO *= 1.1
            ' Uses the same 114-character pair check as HoldSchaltungPrüfen.
            If Empfang.Length >= 114 Then
                EmpfangAlsString = Empfang.ToString
                Try
                    For i As Integer = Empfang.Length - 114 To 0 Step -1
                        Dim empf_String As String = enthält_Empfangsstringabschnitt_2_Konfigurationsstrings_hintereinander(EmpfangAlsString.Substring(i, 114))
                        If Not empf_String = "" Then
                            'Sensorempfang geplant, also von eventuellen Info-Werten säubern
                            Empfang.Length = 0
                            ' The clone now holds the sensor's reported state and becomes the
                            ' reference for the next pass.
                            klonSensorkonfiguration = New cls_Sensorkonfiguration
                            klonSensorkonfiguration.AusKonfigurationstring(empf_String)
                            ' Success is judged on the command-list text. Fields missing from that
                            ' list (Steigungsabgleich, Offsetabgleich, Adresse, Sendezeit) do not
                            ' decide it.
                            If als_Befehlsliste() = klonSensorkonfiguration.als_Befehlsliste Then
                                ' Assigns a fresh copy to the ByRef parameter, so later edits to
                                ' this object do not change the caller's baseline.
                                KonfigurationVorÄnderungen = klonen()
                                'Ziel erreicht
                                Empfangsmodus = loc_Empfangsmodus_zwischenzeitlich_gespeichert
                                Return True
                            End If
                        End If
                    Next
                Catch ex As Exception
                End Try
            End If
            ' After 40 attempts the receive mode is restored and False is returned, with the
            ' caller's reference unchanged.
            If Inf_Nummer = 40 Then
                Empfangsmodus = loc_Empfangsmodus_zwischenzeitlich_gespeichert
                Return False
            Else
                GoTo Zurück
            End If
        End Function
        ''' <summary>
        ''' Clears HLD locally and in the baseline, then sends the register once. There is no echo
        ''' check, unlike Sensor_in_Hold_schalten.
        ''' </summary>
        Friend Sub Sensor_in_Run_schalten()
            'Ausgabe kurz abschalten, sonst verursacht es Chaos in der logischen 
            'Reihenfolge des Empfangens -> Sensor vom Display abkoppeln
            frm_Hauptformular.tsb_Sensorausgabe.Enabled = False
            HLD = False
            Sensorkonfiguration_vor_Änderungen.HLD = False
            ' The register value is sent in decimal, e.g. an all-false register becomes "N0".
            Schreiben_und_warten("N" & HexByteString_zu_Wert((Bitarray_zu_HexByteString(Moderegister2))))
            frm_Hauptformular.tsb_Sensorausgabe.Enabled = True
        End Sub
        ''' <summary>
        ''' True only if every field equals the global baseline Sensorkonfiguration_vor_Änderungen.
        ''' All three bit registers must exist in both objects.
        ''' </summary>
        Friend Function ist_keine_Einstellung_geändert_worden() As Boolean
            ' Uses non-short-circuit And, so every comparison is evaluated even after a mismatch.
            Return Sensorkonfiguration_vor_Änderungen.Steigungsabgleich = Steigungsabgleich And
                    Sensorkonfiguration_vor_Änderungen.Offsetabgleich = Offsetabgleich And
                    sind_Bitarrays_gleich(Sensorkonfiguration_vor_Änderungen.Moderegister1, Moderegister1) And
                    sind_Bitarrays_gleich(Sensorkonfiguration_vor_Änderungen.Moderegister2, Moderegister2) And
                    sind_Bitarrays_gleich(Sensorkonfiguration_vor_Änderungen.Zykluszeit_und_Fenster, Zykluszeit_und_Fenster) And
                    Sensorkonfiguration_vor_Änderungen.Sendezeit = Sendezeit And
                    Sensorkonfiguration_vor_Änderungen.Underrange = Underrange And
                    Sensorkonfiguration_vor_Änderungen.Adresse = Adresse And
                    Sensorkonfiguration_vor_Änderungen.Einrastzähler = Einrastzähler And
                    Sensorkonfiguration_vor_Änderungen.Ausrastzähler = Ausrastzähler And
                    Sensorkonfiguration_vor_Änderungen.Over_Range_Zähler = Over_Range_Zähler And
                    Sensorkonfiguration_vor_Änderungen.spezielle_Funktion = spezielle_Funktion And
                    Sensorkonfiguration_vor_Änderungen.SP1_Position = SP1_Position And
                    Sensorkonfiguration_vor_Änderungen.SP1_Hysterese = SP1_Hysterese And
                    Sensorkonfiguration_vor_Änderungen.SP2_Position = SP2_Position And
                    Sensorkonfiguration_vor_Änderungen.SP2_Hysterese = SP2_Hysterese And
                    Sensorkonfiguration_vor_Änderungen.Analogausgang_Offset = Analogausgang_Offset And
                    Sensorkonfiguration_vor_Änderungen.Analogausgang_Spanne = Analogausgang_Spanne And
                    Sensorkonfiguration_vor_Änderungen.lebender_Nullpunkt = lebender_Nullpunkt
        End Function
        ''' <summary>
        ''' Writes the command-list text produced by als_Befehlsliste to a file, overwriting it.
        ''' </summary>
        Friend Sub als_Befehlsliste_speichern(ByVal Dateipfad As String)
            Text_in_Datei_schreiben(als_Befehlsliste, Dateipfad)
        End Sub
        Friend Function als_Befehlsliste() As String
            Dim loc_Text As String = ""
            loc_Text &= "@aO" & CStr(Analogausgang_Offset) & vbCrLf
            loc_Text &= "@aS" & CStr(Analogausgang_Spanne) & vbCrLf
            loc_Text &= "@a1" & CStr(SP1_Position) & vbCrLf
            loc_Text &= "@a2" & CStr(SP2_Position) & vbCrLf
            loc_Text &= "@aH" & CStr(SP1_Hysterese) & vbCrLf
            loc_Text &= "@aG" & CStr(SP2_Hysterese) & vbCrLf
            ' Line index 6 is always "@aL0" and is skipped when reading back.
            loc_Text &= "@aL0" & vbCrLf
            loc_Text &= "@aR" & CStr(Over_Range_Zähler) & vbCrLf
            loc_Text &= "@aU" & CStr(Underrange) & vbCrLf
            loc_Text &= "@aE" & CStr(Einrastzähler) & vbCrLf
            loc_Text &= "@aT" & CStr(Ausrastzähler) & vbCrLf
            ' Registers are written in decimal with index 7 as the least significant bit, e.g.
            ' only index 0 set gives 128.
            loc_Text &= "@aC" & CStr(Bitarray_zu_Byte(Zykluszeit_und_Fenster)) & vbCrLf
            loc_Text &= "@aM" & CStr(Bitarray_zu_Byte(Moderegister1)) & vbCrLf
            loc_Text &= "@aN" & CStr(Bitarray_zu_Byte(Moderegister2)) & vbCrLf
            loc_Text &= "@aF" & CStr(spezielle_Funktion) & vbCrLf
            Return loc_Text
        End Function
        ''' <summary>
        ''' Loads a command-list file. Fields missing from the list keep their current values.
        ''' </summary>
        Friend Sub AusBefehlslistendatei(ByVal Dateipfad As String)
            aus_Befehlsliste(Liste_aus_Datei(Dateipfad))
        End Sub
        Friend Sub aus_Befehlsliste(ByVal empf_Befehlsliste As List(Of String))
            ' CShort and CByte throw on values outside their range or on non-numeric text.
            Analogausgang_Offset = CShort(empf_Befehlsliste(0).Substring(3, empf_Befehlsliste(0).Length - 3))
            Analogausgang_Spanne = CShort(empf_Befehlsliste(1).Substring(3, empf_Befehlsliste(1).Length - 3))
            SP1_Position = CShort(empf_Befehlsliste(2).Substring(3, empf_Befehlsliste(2).Length - 3))
            SP2_Position = CShort(empf_Befehlsliste(3).Substring(3, empf_Befehlsliste(3).Length - 3))
            SP1_Hysterese = CByte(empf_Befehlsliste(4).Substring(3, empf_Befehlsliste(4).Length - 3))
            SP2_Hysterese = CByte(empf_Befehlsliste(5).Substring(3, empf_Befehlsliste(5).Length - 3))
            ' Index 6, the fixed "@aL0" line, is not read.
            Over_Range_Zähler = CByte(empf_Befehlsliste(7).Substring(3, empf_Befehlsliste(7).Length - 3))
            Underrange = CByte(empf_Befehlsliste(8).Substring(3, empf_Befehlsliste(8).Length - 3))
            Einrastzähler = CByte(empf_Befehlsliste(9).Substring(3, empf_Befehlsliste(9).Length - 3))
            Ausrastzähler = CByte(empf_Befehlsliste(10).Substring(3, empf_Befehlsliste(10).Length - 3))
            ' The decimal text becomes a BitArray with the same bit order that als_Befehlsliste
            ' wrote.
            Zykluszeit_und_Fenster = DecByteString_zu_Bitarray(empf_Befehlsliste(11).Substring(3, empf_Befehlsliste(11).Length - 3))
            Moderegister1 = DecByteString_zu_Bitarray(empf_Befehlsliste(12).Substring(3, empf_Befehlsliste(12).Length - 3))
            Moderegister2 = DecByteString_zu_Bitarray(empf_Befehlsliste(13).Substring(3, empf_Befehlsliste(13).Length - 3))
            spezielle_Funktion = CByte(empf_Befehlsliste(14).Substring(3, empf_Befehlsliste(14).Length - 3))
        End Sub
        ''' <summary>
        ''' Returns an independent copy. The three registers are cloned, so changing bits on the
        ''' copy does not affect this object.
        ''' </summary>
        Friend Function klonen() As cls_Sensorkonfiguration
            'flache Kopie und tiefe KOpie können beide verwendet werden
            Dim loc_cls_Sensorkonfiguration As New cls_Sensorkonfiguration
            loc_cls_Sensorkonfiguration.Steigungsabgleich = Steigungsabgleich
            loc_cls_Sensorkonfiguration.Offsetabgleich = Offsetabgleich
            ' These fresh arrays are replaced a few lines later by the clones, which also require
            ' the source registers to be non-null.
            loc_cls_Sensorkonfiguration.Zykluszeit_und_Fenster = New BitArray(8)
            loc_cls_Sensorkonfiguration.Moderegister1 = New BitArray(8)
            loc_cls_Sensorkonfiguration.Moderegister2 = New BitArray(8)
            loc_cls_Sensorkonfiguration.Moderegister1 = CType(Moderegister1.Clone, BitArray)
            loc_cls_Sensorkonfiguration.Moderegister2 = CType(Moderegister2.Clone, BitArray)
            loc_cls_Sensorkonfiguration.Zykluszeit_und_Fenster = CType(Zykluszeit_und_Fenster.Clone, BitArray)
            loc_cls_Sensorkonfiguration.Sendezeit = Sendezeit
            loc_cls_Sensorkonfiguration.Underrange = Underrange
            loc_cls_Sensorkonfiguration.Adresse = Adresse
            loc_cls_Sensorkonfiguration.Einrastzähler = Einrastzähler
            loc_cls_Sensorkonfiguration.Ausrastzähler = Ausrastzähler
            loc_cls_Sensorkonfiguration.Over_Range_Zähler = Over_Range_Zähler
            loc_cls_Sensorkonfiguration.spezielle_Funktion = spezielle_Funktion
            loc_cls_Sensorkonfiguration.SP1_Position = SP1_Position
            loc_cls_Sensorkonfiguration.SP1_Hysterese = SP1_Hysterese
            loc_cls_Sensorkonfiguration.SP2_Position = SP2_Position
            loc_cls_Sensorkonfiguration.SP2_Hysterese = SP2_Hysterese
            loc_cls_Sensorkonfiguration.Analogausgang_Offset = Analogausgang_Offset
            loc_cls_Sensorkonfiguration.Analogausgang_Spanne = Analogausgang_Spanne
            Return loc_cls_Sensorkonfiguration
        End Function
    End Class
    ''' <summary>
    ''' One entry of the sensor list, built from a comma-separated line and accessed by field
    ''' position.
    ''' </summary>
    Public Class cls_Sensor
        ''' <summary>
        ''' Fields 0 and 6 of the line have no property here.
        ''' </summary>
        Private myEigenschaften As New List(Of String)
        Friend ReadOnly Property MinRange As Short
            Get
                ' CShort throws if the field is not numeric, and index access throws if the line
                ' has too few fields.
                Return CShort(myEigenschaften(1))
            End Get
        End Property
        Friend ReadOnly Property MaxRange As Short
            Get
                Return CShort(myEigenschaften(2))
            End Get
        End Property
        Friend ReadOnly Property Interface_ As String
            Get
                Return myEigenschaften(3)
            End Get
        End Property
        Friend ReadOnly Property Werkseinstellungen As String
            Get
                Return myEigenschaften(4)
            End Get
        End Property
        Friend ReadOnly Property Frequenz As Short
            Get
                Return CShort(myEigenschaften(5))
            End Get
        End Property
        Friend ReadOnly Property Typ As String
            Get
                Return myEigenschaften(7)
            End Get
        End Property
        Friend Property Analogausgang_Spannung_oder_Strom As Byte
            Get
                Return CByte(myEigenschaften(8))
            End Get
            Set(ByVal value As Byte)
                ' Writes back into the field list, so the value becomes part of the stored
                ' properties.
                myEigenschaften(8) = value.ToString
            End Set
        End Property
        Friend ReadOnly Property BezeichnungAnwenderspezifisch As String
            Get
                ' Reads from the global name list at the global sensor index, not from anything
                ' held by this instance.
                Return SensornenamenEingestellterAnwender(Programmeinstellungen.Sensorkennzahl)
            End Get
        End Property
        Friend ReadOnly Property BezeichnungFENRENOR As String
            Get
                Return SensorennamenFENRENOR(Programmeinstellungen.Sensorkennzahl)
            End Get
        End Property
        Friend ReadOnly Property IstNeuer As Boolean
            Get
                ' Checks characters 8-9 of the name. A name shorter than ten characters throws.
                Return SensorennamenFENRENOR(Programmeinstellungen.Sensorkennzahl).Substring(8, 2) = "AD"
            End Get
        End Property
        ''' <summary>
        ''' Splits on commas only, so fields cannot contain commas.
        ''' </summary>
        Public Sub New(ByVal Eigenschaften As String)
            For Each Eigenschaft As String In Eigenschaften.Split(New Char() {","})
                myEigenschaften.Add(Eigenschaft)
            Next
        End Sub
        ''' <summary>
        ''' Takes the current global configuration as the new baseline, then sends "W" once in hold
        ''' or ten times in run mode. Each send waits 200 ms, so run mode takes about two seconds.
        ''' </summary>
        Friend Shared Sub ArbeitsspeicherDesSensorsInEEPROMSchreiben()
            'Damit das Schreiben im EEPROM nicht mehrmals ausgeführt werden muss,
            'wird der Schreibbefehl so lange an den Sensor geschickt, bis der Sensor
            'sich in Runmode schaltet
            Sensorkonfiguration_vor_Änderungen = Sensorkonfiguration.klonen
            If Sensorkonfiguration.HLD Then
                Schreiben_und_warten("W")
            Else
                For i As Integer = 0 To 9
                    Schreiben_und_warten("W")
                Next
            End If

        End Sub
    End Class
    Friend Enum enum_SensorSuchenErgebnis
        KeineAntwort
        KonfigWurdeEmpfangen
        NeuerSensor
        Abgebrochen
    End Enum
    ''' <summary>
    ''' Porttest is set while HoldSchaltungPrüfen and InArbeitsspeicherDesSensorsSchreiben poll
    ''' Empfang.
    ''' </summary>
    Friend Enum enum_Empfangsmodus
        NurDirektfenster
        Porttest
        Allgemein
        Offlinebetrieb
        Aus
    End Enum
    ''' <summary>
    ''' mySprache holds an index of this kind, or -1 when the registry has none.
    ''' </summary>
    Friend Enum Sprachen
        deutsch
        englisch
        französisch
    End Enum
    Friend Konfigurationsstring As String
    Friend Programmeinstellungen As cls_Programmeinstellungen
    Friend Sensor As cls_Sensor
    Friend EmpfangAlsString As String
    Friend debugmode As Boolean
    Friend InformationenAllerAnwender As List(Of String)
    Friend SensorennamenFENRENOR As List(Of String)
    Friend SensornenamenEingestellterAnwender As List(Of String)
    Friend Sensoreneigenschaften As List(Of String)
    Friend Sensoren As List(Of cls_Sensor)
    Friend Const AnwenderkennzahlFENRENOR = 44
    Friend Anwendername, Anwenderstraße, Anwenderort, Anwenderland, Anwendertelefonnummer As String
    Friend Anwenderfaxnummer, Anwenderemail, Anwenderinternet As String
    Friend KurzfristigBroadcast As Boolean
    ''' <summary>
    ''' The configuration being edited, and the baseline it is compared with to detect changes.
    ''' </summary>
    Friend Sensorkonfiguration As New cls_Sensorkonfiguration
    Friend Sensorkonfiguration_vor_Änderungen As New cls_Sensorkonfiguration
    Friend eigenerProzess As Process
    Friend CPUCounter As PerformanceCounter
    ''' <summary>
    ''' Shared receive buffer. The polling loops clear it and read it as a string.
    ''' </summary>
    Friend Empfang As New StringBuilder
    Friend Offlinebetrieb As Boolean
    ''' <summary>
    ''' Drops the last segment of the all-users application-data path and appends a separator. Data
    ''' files are looked up in this folder.
    ''' </summary>
    Friend Anwendungsdatenverzeichnis As String = Path.GetDirectoryName(My.Computer.FileSystem.SpecialDirectories.AllUsersApplicationData) & Path.DirectorySeparatorChar
    Friend TempVz As String = My.Computer.FileSystem.SpecialDirectories.Temp & "\"
    Friend gesamte_Sprachdatei As cls_CSVDatei
    Friend Sprache() As String
    Friend PauseZwischenAnSensorSenden As Integer = 250
    ''' <summary>
    ''' Set to Porttest by the polling loops and restored when they return.
    ''' </summary>
    Friend Empfangsmodus As enum_Empfangsmodus = enum_Empfangsmodus.NurDirektfenster
    Friend LetzerVerwendeterPort As String = ""
    ''' <summary>
    ''' Startup folder with a trailing backslash.
    ''' </summary>
    Public Function App_Path() As String
        App_Path = Application.StartupPath & "\"
    End Function
    ''' <summary>
    ''' Blocks the calling thread, so the UI does not respond during the wait.
    ''' </summary>
    Public Sub Warten(ByVal Millisekunden As Integer)
        Thread.Sleep(Millisekunden)
    End Sub
    ''' <summary>
    ''' Reads a text file into an array of at most 501 lines, using file number 1. Open or read
    ''' errors show a message and terminate the program.
    ''' </summary>
    Public Function Stringarray_aus_Datei(ByVal Filename As String) As String()
        Dim CAnzahlDatensätze As Integer
        ' Fixed capacity of 501 entries. A longer file fails inside the read loop and takes the
        ' error path.
        Dim Stringarray(500) As String
        Try
            ' File number 1 is also used by Liste_aus_Datei, so the two must not be open at the
            ' same time.
            FileOpen(1, Filename, OpenMode.Input)
        Catch ex As Exception
            MsgBox("Beim Öffnen der Datei " & Filename & " ist ein Fehler aufgetreten", MsgBoxStyle.Exclamation, "Fehler beim Laden")
            End
        End Try
        CAnzahlDatensätze = 0
        Try
            While Not EOF(1)
                Stringarray(CAnzahlDatensätze) = LineInput(1)
                CAnzahlDatensätze = CAnzahlDatensätze + 1
            End While
            ' An empty file gives ReDim to -1, which yields a zero-length array.
            ReDim Preserve Stringarray(CAnzahlDatensätze - 1)
            Return Stringarray
        Catch ex As Exception
            MsgBox("Beim Lesen der Datei " & Filename & " ist ein Fehler aufgetreten" & CAnzahlDatensätze, MsgBoxStyle.Exclamation, "Fehler beim Laden")
            FileClose(1)
            End
        Finally
            FileClose(1)
        End Try
    End Function
    ''' <summary>
    ''' Sends one command and then waits a fixed 200 ms before the next command can be sent.
    ''' </summary>
    Friend Sub Schreiben_und_warten(ByVal Parameter As String)
        frm_Hauptformular.SchreibenWirklich(Parameter)
        Warten(200)
    End Sub
    ''' <summary>
    ''' Maps one byte to its character in code page 437.
    ''' </summary>
    Friend Function CHR_CP437(ByVal ASCNummer As Byte) As Char
        Dim ecp437 As Encoding = Encoding.GetEncoding(437)
        Dim ary_btNeuesZeichen(0) As Byte
        ary_btNeuesZeichen(0) = ASCNummer
        Return CChar(ecp437.GetChars(ary_btNeuesZeichen)(0))
    End Function
    ''' <summary>
    ''' Reverse of CHR_CP437. Characters outside code page 437 are encoded by the encoding's
    ''' fallback.
    ''' </summary>
    Friend Function ASC_CP437(ByVal Zeichen As Char) As Byte
        Dim ecp437 As Encoding = Encoding.GetEncoding(437)
        Dim ary_chNeuesZeichen(0) As Char
        ary_chNeuesZeichen(0) = Zeichen
        Return CByte(ecp437.GetBytes(ary_chNeuesZeichen)(0))
    End Function
    ''' <summary>
    ''' Parses hex text into a Byte, e.g. "4A" gives 74. Throws on values above FF or on non-hex
    ''' text.
    ''' </summary>
    Friend Function HexByteString_zu_Wert(ByVal loc_string As String) As Byte
        Return Convert.ToByte(loc_string, 16)
    End Function
    ''' <summary>
    ''' Parses up to four hex digits as signed, so "8000" gives -32768 and "FFFF" gives -1.
    ''' </summary>
    Friend Function HexInt16String_zu_Wert(ByVal loc_string As String) As Int16
        Return Convert.ToInt16(loc_string, 16)
    End Function

    ''' <summary>
    ''' Formats a Byte as two and an Int16 as four uppercase hex digits, e.g. Byte 10 gives "0A".
    ''' Other types get no padding.
    ''' </summary>
    Friend Function Wert_zu_HexString(ByVal Wert As Object) As String
        Dim loc_Stellenzahl As Short
        Select Case Wert.GetType.ToString
            Case "System.Int16"
                loc_Stellenzahl = 4
            Case "System.Byte"
                loc_Stellenzahl = 2
        End Select
        ' Negative Int16 values keep four digits, e.g. -1 gives "FFFF".
        Return Hex(Wert).PadLeft(loc_Stellenzahl, "0")
    End Function
    ''' <summary>
    ''' Turns two hex digits into an 8-bit array whose index 0 is the most significant bit. For
    ''' example, "01" sets only index 7, and "80" sets only index 0.
    ''' </summary>
    Friend Function HexByteString_zu_Bitarray(ByVal loc_string As String) As BitArray
        Dim loc_Array(0) As Byte
        loc_Array(0) = HexByteString_zu_Wert(loc_string)
        ' BitArray built from a byte puts the least significant bit at index 0. The loop below
        ' reverses this order.
        Dim loc_Bitarray As New BitArray(loc_Array)
        Dim loc_Rückgabewert As New BitArray(8)
        For i As Integer = 0 To 7
            loc_Rückgabewert(7 - i) = loc_Bitarray(i)
        Next
        Return loc_Rückgabewert
    End Function
    ''' <summary>
    ''' Same as HexByteString_zu_Bitarray but for decimal text 0-255, e.g. "128" sets only index 0.
    ''' </summary>
    Friend Function DecByteString_zu_Bitarray(ByVal loc_string As String) As BitArray
        Dim loc_Array(0) As Byte
        loc_Array(0) = Convert.ToByte(loc_string, 10)
        Dim loc_Bitarray As New BitArray(loc_Array)
        Dim loc_Rückgabewert As New BitArray(8)
        For i As Integer = 0 To 7
            loc_Rückgabewert(7 - i) = loc_Bitarray(i)
        Next
        Return loc_Rückgabewert
    End Function
    ''' <summary>
    ''' Reverse of HexByteString_zu_Bitarray. Reading the bits in index order gives a binary string
    ''' with the most significant bit first, e.g. only index 7 set gives "00000001" and then "01".
    ''' </summary>
    Friend Function Bitarray_zu_HexByteString(ByVal loc_bitarray As BitArray) As String
        Dim loc_Zeichenfolge As String = ""
        For Each loc_Bit As Boolean In loc_bitarray
            If loc_Bit Then
                loc_Zeichenfolge &= "1"
            Else
                loc_Zeichenfolge &= "0"
            End If
        Next
        ' Convert.ToByte with base 2 throws for arrays longer than eight bits.
        Return Wert_zu_HexString(Convert.ToByte(loc_Zeichenfolge, 2))
    End Function
    ''' <summary>
    ''' Binary text in index order, so an 8-bit register reads most significant bit first.
    ''' </summary>
    Friend Function Bitarray_zu_String(ByVal loc_ba As BitArray) As String
        Dim loc_Zeichenfolge As String = ""
        For Each loc_Bit As Boolean In loc_ba
            If loc_Bit Then
                loc_Zeichenfolge &= "1"
            Else
                loc_Zeichenfolge &= "0"
            End If
        Next
        Return loc_Zeichenfolge
    End Function
    ''' <summary>
    ''' Treats the last index as the least significant bit and works up, doubling the weight each
    ''' step. For the three-element array {True, False, True} this gives 4 + 0 + 1 = 5.
    ''' </summary>
    Friend Function Bitarray_zu_Byte(ByVal loc_ba As BitArray) As Byte
        Dim empf_Byte As Byte
        Dim potenz2 As Byte = &H1
        ' The last element alone decides the value 1, before the loop starts at weight 2.
        If loc_ba(loc_ba.Length - 1) Then
            empf_Byte = 1
        End If
        ' potenz2 is a Byte, so arrays of up to eight elements stay within range (the highest
        ' weight is 128).
        For i As Integer = loc_ba.Length - 2 To 0 Step -1
            potenz2 *= 2
            If loc_ba(i) Then empf_Byte += potenz2
        Next
        Return empf_Byte
    End Function
    ''' <summary>
    ''' Compares bit by bit over Array1's length. Extra bits in Array2 are ignored, and a shorter
    ''' Array2 throws.
    ''' </summary>
    Friend Function sind_Bitarrays_gleich(Array1 As BitArray, Array2 As BitArray) As Boolean
        For i As Integer = 0 To Array1.Count - 1
            If Not Array1(i) = Array2(i) Then
                Return False
            End If
        Next
        Return True
    End Function
    ''' <summary>
    ''' An empty text is accepted. Otherwise the text must be all digits and lie inclusively between
    ''' the bounds. Exit Function returns the default False.
    ''' </summary>
    Friend Function ist_Text_Zahl_zwischen_zwei_Werten(ByVal Text As String, ByVal unterer_Wert As Short, ByVal oberer_Wert As Short) As Boolean
        If Text = "" Then Return True
        If ist_Text_eine_Dezimalzahl(Text) Then
            ' CShort throws for digit strings beyond 32767.
            If CShort(Text) >= unterer_Wert And CShort(Text) <= oberer_Wert Then
                Return True
            Else
                Exit Function
            End If
        Else
            Exit Function
        End If
    End Function
    Friend Function ist_Text_eine_Dezimalzahl(ByVal Text As String) As Boolean
        Return ist_Text_eine_Zahl(Text, 10)
    End Function
    ''' <summary>
    ''' Checks characters only, with no sign or separator. An empty text returns True, and any base
    ''' other than 10 or 16 returns False.
    ''' </summary>
    Friend Function ist_Text_eine_Zahl(ByVal Text As String, ByVal Basis As Integer) As Boolean
        Select Case Basis
            Case 10
                Dim loc_aktuell_naechste_Zahl As Char
                For Each loc_aktuell_naechste_Zahl In Text
                    If Asc(loc_aktuell_naechste_Zahl) < 48 Or Asc(loc_aktuell_naechste_Zahl) > 57 Then
                        Return False
                    End If
                Next
                Return True
            Case 16
                Dim loc_aktuell_naechste_Zahl As Char
                For Each loc_aktuell_naechste_Zahl In Text
                    ' Hex accepts only the uppercase letters A-F.
                    If (Asc(loc_aktuell_naechste_Zahl) < 48 Or Asc(loc_aktuell_naechste_Zahl) > 57) And (Asc(loc_aktuell_naechste_Zahl) < 65 Or Asc(loc_aktuell_naechste_Zahl) > 70) Then
                        Return False
                    End If
                Next
                Return True
        End Select
    End Function
    ''' <summary>
    ''' Inclusive range check, e.g. 5 lies between 5 and 10.
    ''' </summary>
    Friend Function ist_Zahl_zwischen_zwei_Zahlen(ByVal Zahl As Integer, ByVal untere_Zahl As Integer, ByVal obere_Zahl As Integer) As Boolean
        If Zahl < untere_Zahl Or Zahl > obere_Zahl Then
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Creates or overwrites the file with StreamWriter's default UTF-8 encoding.
    ''' </summary>
    Friend Sub Text_in_Datei_schreiben(ByVal loc_Text As String, ByVal Dateipfad As String)
        Using writer As New StreamWriter(Dateipfad)
            writer.Write(loc_Text)
            writer.Close()
        End Using
    End Sub
    ''' <summary>
    ''' Reads all lines into a list using file number 1. Open or read errors show a message and end
    ''' the program.
    ''' </summary>
    Friend Function Liste_aus_Datei(ByVal Filename As String) As List(Of String)
        Dim loc_Ergebnisliste As New List(Of String)
        Try
            FileOpen(1, Filename, OpenMode.Input)
        Catch ex As Exception
            MsgBox("Beim Öffnen der Datei " & Filename & " ist ein Fehler aufgetreten: " & ex.Message, MsgBoxStyle.Exclamation,
"Fehler beim Laden")
            End
        End Try
        Try
            While Not EOF(1)
                loc_Ergebnisliste.Add(LineInput(1))
            End While
            Return loc_Ergebnisliste
        Catch ex As Exception
            MsgBox("Beim Lesen der Datei " & Filename & " ist ein Fehler aufgetreten", MsgBoxStyle.Exclamation, "Fehler beim Laden")
            FileClose(1)
            End
        Finally
            FileClose(1)
        End Try
    End Function
    ''' <summary>
    ''' Starts at 10000, so values of 10000 or more, or an empty call, return 10000.
    ''' </summary>
    Public Function Min_aus_Werten(ByVal ParamArray locWerte() As Integer) As Integer
        Dim loc_Aktuelles_Minimum As Integer = 10000
        For Each loc_Wert As Integer In locWerte
            If loc_Wert < loc_Aktuelles_Minimum Then
                loc_Aktuelles_Minimum = loc_Wert
            End If
        Next
        Return loc_Aktuelles_Minimum
    End Function
    ''' <summary>
    ''' Starts at 0, so all-negative values or an empty call return 0.
    ''' </summary>
    Public Function Max_aus_Werten(ByVal ParamArray locWerte() As Integer) As Integer
        Dim loc_Aktuelles_Maximum As Integer = 0
        For Each loc_Wert As Integer In locWerte
            If loc_Wert > loc_Aktuelles_Maximum Then
                loc_Aktuelles_Maximum = loc_Wert
            End If
        Next
        Return loc_Aktuelles_Maximum
    End Function
    ''' <summary>
    ''' Builds the main window title from the program version, the user-specific sensor name and,
    ''' when online, port and address. Nothing happens while no sensor is selected.
    ''' </summary>
    Friend Sub HauptformularTitelSetzen(ByVal empf_sp As IO.Ports.SerialPort)
        If Not Sensor Is Nothing Then
            frm_Hauptformular.Text = "UDSProg " & Application.ProductVersion.Substring(0, Application.ProductVersion.LastIndexOf(".")) & " - "
            If Offlinebetrieb Then
                frm_Hauptformular.Text &= Sprache(82) & Sensor.BezeichnungAnwenderspezifisch
            Else
                ' The address is shown in decimal and as its code page 437 character, e.g. &H23
                ' shows as 35 followed by that character.
                frm_Hauptformular.Text &= Sensor.BezeichnungAnwenderspezifisch & " (" & empf_sp.PortName & " / " _
                               & Sprache(248) & Programmeinstellungen.Sensoradressierung.ToString & "/" _
                               & CHR_CP437(Programmeinstellungen.Sensoradressierung) & ")"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Checks for four consecutive 57-character blocks, each being eleven "$"+4-hex groups plus
    ''' CRLF, and returns the first 55 characters. Needs at least 228 characters, or Substring
    ''' throws.
    ''' </summary>
    Friend Function enthält_Empfangsstringabschnitt_4_Konfigurationsstrings_hintereinander(ByVal Text As String) _
    As String
        Dim i, j As Integer
        ' j = 0, 57, 114, 171 are the starts of the four blocks.
        For j = 0 To 171 Step 57
            For i = j + 0 To j + 50 Step 5
                If Not (Text.Substring(i, 1) = "$") Then
                    Return ""
                End If
            Next
            For i = j + 1 To j + 51 Step 5
                If Not (ist_Text_eine_Zahl(Text.Substring(i, 4), 16)) Then
                    Return ""
                End If
            Next
            If Not Text.Substring(j + 55, 2) = vbCrLf Then
                Return ""
            End If

        Next
        ' Only the layout is checked, so the four blocks need not be identical. The first one is
        ' returned.
        Return Text.Substring(0, 55)
    End Function
    ''' <summary>
    ''' Two-block version of the check above, used with 114-character windows. Returns "" when the
    ''' layout does not match.
    ''' </summary>
    Friend Function enthält_Empfangsstringabschnitt_2_Konfigurationsstrings_hintereinander(ByVal Text As String) _
    As String
        Dim i, j As Integer
        ' j takes only the values 0 and 57.
        For j = 0 To 57 Step 57
            For i = j + 0 To j + 50 Step 5
                If Not (Text.Substring(i, 1) = "$") Then
                    Return ""
                End If
            Next
            For i = j + 1 To j + 51 Step 5
                If Not (ist_Text_eine_Zahl(Text.Substring(i, 4), 16)) Then
                    Return ""
                End If
            Next
            If Not Text.Substring(j + 55, 2) = vbCrLf Then
                Return ""
            End If
        Next
        Return Text.Substring(0, 55)
    End Function

    ''' <summary>
    ''' Grows the font size in steps of 10 until the text no longer fits, then returns the first
    ''' size that did not fit minus 15. For example, if 40 fits and 50 does not, the result is 35.
    ''' Returns 0 for an empty text.
    ''' </summary>
    Friend Function SchriftgrößeAnLabelAnpassen(ByVal empf_Label As Label) As Integer
        If empf_Label.Text = "" Then Return 0
        Dim loc_Graphics As Graphics = empf_Label.CreateGraphics
        Dim Groesse_aktuelle_Schrift As Integer
        Dim Inkrement As Integer = 10
        Do
            Groesse_aktuelle_Schrift += Inkrement
            Dim loc_Schrift As New Font(empf_Label.Font.FontFamily, Groesse_aktuelle_Schrift)
            Dim size As SizeF = loc_Graphics.MeasureString(empf_Label.Text, loc_Schrift)
            loc_Schrift.Dispose()
            If size.Width > empf_Label.Width Or size.Height > empf_Label.Height Then
                loc_Graphics.Dispose()
                ' If even size 10 does not fit, the result is -5, which
                ' MaximaleSchriftgrößeMehrererLabels ignores as not positive.
                Return CInt(Groesse_aktuelle_Schrift - Inkrement * 1.5)
            End If

        Loop
    End Function
    ''' <summary>
    ''' Returns the smallest positive size over all labels, i.e. one size that fits every label. If
    ''' no label gives a positive size, the result is 10000.
    ''' </summary>
    Friend Function MaximaleSchriftgrößeMehrererLabels(ByVal Labels() As Label) As Integer
        Dim loc_max_Schriftgröße As Integer = 10000
        Dim loc_aktuelle_Schriftgröße As Integer
        For Each loc_Label As Label In Labels
            loc_aktuelle_Schriftgröße = SchriftgrößeAnLabelAnpassen(loc_Label)
            If loc_aktuelle_Schriftgröße < loc_max_Schriftgröße And loc_aktuelle_Schriftgröße > 0 Then
                loc_max_Schriftgröße = loc_aktuelle_Schriftgröße
            End If
        Next
        Return loc_max_Schriftgröße
    End Function
    ''' <summary>
    ''' One cls_Sensor per line of Sensoren.dat. The line position becomes the index that
    ''' Sensorkennzahl selects.
    ''' </summary>
    Friend Sub SensorenlisteBestimmen()
        Dim loc_Liste As List(Of String) = Liste_aus_Datei(Anwendungsdatenverzeichnis & "Sensoren.dat")
        Sensoren = New List(Of cls_Sensor)
        For Each loc_Zeile As String In loc_Liste
            Sensoren.Add(New cls_Sensor(loc_Zeile))
        Next
    End Sub
    ''' <summary>
    ''' Requires exactly one file starting with "AW" in the data folder. The digits after "AW"
    ''' become the user number, and any other case ends the program with a message.
    ''' </summary>
    Friend Sub AnwenderBestimmen()
        Dim AnwenderID As String
        Dim Anwenderdateien() As String
        Dim Anzahl_Anwenderdateien As Integer
        Anwenderdateien = Directory.GetFiles(Anwendungsdatenverzeichnis, "AW*")
        Anzahl_Anwenderdateien = Anwenderdateien.Length
        If Anzahl_Anwenderdateien = 0 Then
            MsgBox(Sprache(235))
            End
        ElseIf Anzahl_Anwenderdateien > 1 Then
            MsgBox(Sprache(236))
            End
        Else
            ' The file name keeps its extension, so "AW12" gives 12, while a name with an
            ' extension fails the digit check.
            AnwenderID = Path.GetFileName(Anwenderdateien(0)).Substring(2, Path.GetFileName(Anwenderdateien(0)).Length - 2)
            If AnwenderID.Length = 0 Or Not ist_Text_eine_Dezimalzahl(AnwenderID) Then
                MsgBox(Sprache(237))
                End
            Else
                Programmeinstellungen.Anwenderkennzahl = CInt(AnwenderID)
            End If
        End If
    End Sub
    Friend Sub InformationenAllerAnwenderEinfüllen()
        'In InformationenAllerAnwender befinden sich alle Anwenderinformationen -> Dateiinhalt line-by-line
        If System.IO.File.Exists(TempVz & "Anwender.txt") Then System.IO.File.Delete(TempVz & "Anwender.txt")
        ' Runs an external extractor hidden and waits for it to exit, so Anwender.txt exists in
        ' the temp folder before it is read. A leftover copy is deleted first.
        Datei_entkomprimieren(Directory.GetFiles(Anwendungsdatenverzeichnis, "AW*")(0), TempVz, "ARCHIVE_PASSWORD")
        InformationenAllerAnwender = Liste_aus_Datei(TempVz & "Anwender.txt")
        ' The extracted file is removed once its lines are in memory.
        System.IO.File.Delete(TempVz & "Anwender.txt")
    End Sub
    ''' <summary>
    ''' Fills two name lists: one for the fixed user number 44 and one for the configured user. Both
    ''' take the lines after the "Sensorennamen:" marker up to the end of that user's block.
    ''' </summary>
    Friend Sub SensorennamenEinfüllen()
        'Die Namen der Sensoren aus der Anwenderdatei auslesen:
        Dim loc_Liste As List(Of String)
        Dim loc_Liste_2 As List(Of String)
        loc_Liste = InformationenEinesAnwenders(AnwenderkennzahlFENRENOR)
        With loc_Liste
            ' Without the marker, IndexOf gives -1 and the range covers the whole block, since
            ' Count-1-(-1) = Count.
            SensorennamenFENRENOR = .GetRange(.IndexOf("Sensorennamen:") + 1, .Count - 1 - .IndexOf("Sensorennamen:"))
        End With
        loc_Liste_2 = InformationenEinesAnwenders(Programmeinstellungen.Anwenderkennzahl)
        With loc_Liste_2
            SensornenamenEingestellterAnwender = .GetRange(.IndexOf("Sensorennamen:") + 1, .Count - 1 - .IndexOf("Sensorennamen:"))
        End With
    End Sub

    ''' <summary>
    ''' Reads "key = value" lines of the configured user into the global contact fields. Keys are
    ''' case-insensitive, and unknown keys such as "Kennzahl" are skipped.
    ''' </summary>
    Friend Sub AnwenderkontaktdatenEinfüllen()
        Dim empf_Rohinformation As String
        Dim empf_Informationswert As String
        Dim empf_Informationsschlüssel As String
        For Each empf_Rohinformation In InformationenEinesAnwenders(Programmeinstellungen.Anwenderkennzahl)
            If empf_Rohinformation.IndexOf("=") > -1 Then
                ' Assumes one space on each side of "=". For "Tel = 123" the "=" is at index 4, so
                ' the value is Substring(6, 9-2-4) = "123".
                empf_Informationswert = empf_Rohinformation.Substring(empf_Rohinformation.IndexOf("=") + 2,
               empf_Rohinformation.Length - 2 - empf_Rohinformation.IndexOf("="))
                ' For the same line the key is Substring(0, 3) = "Tel", lowered to "tel".
                empf_Informationsschlüssel = empf_Rohinformation.Substring(0, empf_Rohinformation.IndexOf("=") - 1).ToLower
                Select Case empf_Informationsschlüssel
                    Case "name"
                        Anwendername = empf_Informationswert
                    Case "straße", "strasse"
                        Anwenderstraße = empf_Informationswert
                    Case "ort"
                        Anwenderort = empf_Informationswert
                    Case "land"
                        Anwenderland = empf_Informationswert
                    Case "tel"
                        Anwendertelefonnummer = empf_Informationswert
                    Case "fax"
                        Anwenderfaxnummer = empf_Informationswert
                    Case "email"
                        Anwenderemail = empf_Informationswert
                    Case "internet"
                        Anwenderinternet = empf_Informationswert
                End Select
            End If
        Next
    End Sub
    ''' <summary>
    ''' Returns the block that starts at the exact line "Kennzahl = n" and ends before the next
    ''' empty line.
    ''' </summary>
    Private Function InformationenEinesAnwenders(ByVal Anwenderkennzahl As Integer) As List(Of String)
        Dim loc_Liste_aller_Anwender As List(Of String) = InformationenAllerAnwender
        Dim loc_Index_erstes_Auftauchen_von_Anwenderkennzahl0 As Integer = loc_Liste_aller_Anwender.IndexOf("Kennzahl = " & CStr(Anwenderkennzahl))
        Dim loc_Index_erstes_Leerzeichen_nach_Anwenderkennzahl_0 As Integer = loc_Liste_aller_Anwender.IndexOf("", loc_Index_erstes_Auftauchen_von_Anwenderkennzahl0 + 1)
        Return loc_Liste_aller_Anwender.GetRange(loc_Index_erstes_Auftauchen_von_Anwenderkennzahl0, loc_Index_erstes_Leerzeichen_nach_Anwenderkennzahl_0 - loc_Index_erstes_Auftauchen_von_Anwenderkennzahl0)
    End Function
    ''' <summary>
    ''' Extracts the archive into the target folder with the given password, hidden, and blocks
    ''' until the extractor exits.
    ''' </summary>
    Friend Sub Datei_entkomprimieren(ByVal Archivpfad As String, ByVal Zielordner As String, ByVal Passwort As String)
        Shell("7za.exe e """ & Archivpfad & """ -o""" & Zielordner & """ -r -p" & Passwort, AppWinStyle.Hide, True)
    End Sub
    ''' <summary>
    ''' Slides a 13-character window over Empfang and returns the first prefix (CRLF, then "$", four
    ''' hex digits, "$", four hex digits, "$") seen four times. Returns "" otherwise.
    ''' </summary>
    Friend Function EnthältEmpfangVierKorrekteKonfigurationsanfänge() As String
        Dim loc_Zeichenfolgen_auflistung As New Hashtable
        If Empfang.Length >= 13 Then
            EmpfangAlsString = Empfang.ToString
            ' Windows overlap one character apart, so every offset is checked.
            For i As Integer = 0 To Empfang.Length - 13
                Dim loc_Zeichenfolge As String = EmpfangAlsString.Substring(i, 13)
                If IstZeichenfolgeKorrekterKonfigurationsanfang(loc_Zeichenfolge) Then
                    If loc_Zeichenfolgen_auflistung(loc_Zeichenfolge) Is Nothing Then
                        loc_Zeichenfolgen_auflistung.Add(loc_Zeichenfolge, 1)
                    Else
                        loc_Zeichenfolgen_auflistung(loc_Zeichenfolge) = CInt(loc_Zeichenfolgen_auflistung(loc_Zeichenfolge)) + 1
                        ' The counter starts at 1 on first sight, so the fourth occurrence ends
                        ' the search.
                        If CInt(loc_Zeichenfolgen_auflistung(loc_Zeichenfolge)) = 4 Then
                            Return loc_Zeichenfolge
                        End If
                    End If
                End If
            Next
        End If
        Return ""
    End Function
    ''' <summary>
    ''' Positions 0-1 must be CRLF, 2, 7 and 12 must be "$", and the rest must be uppercase hex
    ''' digits.
    ''' </summary>
    Private Function IstZeichenfolgeKorrekterKonfigurationsanfang(ByVal Zeichenfolge As String) As Boolean
        Return (Zeichenfolge(0) = vbCr) And (Zeichenfolge(1) = vbLf) And (Zeichenfolge(2) = "$") And
        ist_Text_eine_Zahl(Zeichenfolge(3), 16) And ist_Text_eine_Zahl(Zeichenfolge(4), 16) And
        ist_Text_eine_Zahl(Zeichenfolge(5), 16) And ist_Text_eine_Zahl(Zeichenfolge(6), 16) And
        (Zeichenfolge(7) = "$") And ist_Text_eine_Zahl(Zeichenfolge(8), 16) And
        ist_Text_eine_Zahl(Zeichenfolge(9), 16) And ist_Text_eine_Zahl(Zeichenfolge(10), 16) And
        ist_Text_eine_Zahl(Zeichenfolge(11), 16) And (Zeichenfolge(12) = "$")
    End Function
    ''' <summary>
    ''' Working set in KB of the first live process named UDSProg, or of its .vshost variant.
    ''' Returns 0 when none is found.
    ''' </summary>
    Friend Function Speicherauslastung() As Long
        Dim Prozesse() As Process = System.Diagnostics.Process.GetProcessesByName("UDSProg")
        If Prozesse.Length = 0 Then Prozesse = System.Diagnostics.Process.GetProcessesByName("UDSProg.vshost")
        If Prozesse.Length > 0 Then
            For i As Integer = 0 To Prozesse.Length - 1
                If Not Prozesse(i).HasExited Then
                    ' Bytes divided by 1024, e.g. 52,428,800 bytes give 51200.
                    Return CLng(Prozesse(i).WorkingSet64 / 1024)
                End If
            Next
        End If
    End Function
    ''' <summary>
    ''' Needs CPUCounter to be assigned before the first call.
    ''' </summary>
    Friend Function Prozessorauslastung() As Integer
        Return CInt(CPUCounter.NextValue)
    End Function
    ''' <summary>
    ''' ListView that buffers new rows in Zeilen and shows at most maximal_erlaubte_Zeilenanzahl
    ''' rows. Double buffering reduces flicker during bulk updates.
    ''' </summary>
    Public Class OptimizedListView
        Inherits ListView
        Friend maximal_erlaubte_Zeilenanzahl As Integer = 1000
        Friend ist_Realzeitmodus As Boolean
        Friend Zeilen As New List(Of ListViewItem)
        Public Sub New()
            Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        End Sub
        Friend Sub ListViewItem_hinzufügen(ByVal lvi As ListViewItem)
            Zeilen.Add(lvi)
            ' And binds tighter than Or: in real-time mode rows are shown in batches of exactly
            ' 25, otherwise each row is shown at once.
            If ist_Realzeitmodus And Zeilen.Count = 25 Or Not ist_Realzeitmodus Then
                ListViewItems_anzeigen()
            End If
        End Sub
        Friend Sub ListViewItems_anzeigen()
            Me.Items.AddRange(Zeilen.ToArray)

            If Not Me.Items.Count = 0 Then
                ' Expects the first column of the last row to be a running number. Trimming starts
                ' once that number passes the limit, and non-numeric text throws in CLng.
                If CLng(Me.Items(Me.Items.Count - 1).SubItems(0).Text) > maximal_erlaubte_Zeilenanzahl Then
                    ' The loop bound is evaluated once, so exactly Count minus limit rows are
                    ' removed from the top. For example, 1030 rows lose 30.
                    For i As Integer = 0 To Me.Items.Count - maximal_erlaubte_Zeilenanzahl - 1
                        Me.Items.RemoveAt(0)
                    Next

                End If
                Me.Items(Me.Items.Count - 1).EnsureVisible()
            End If
            ' The buffer is emptied after every flush.
            Zeilen.Clear()
        End Sub
    End Class
    ''' <summary>
    ''' Check box drawn as a button, light green while checked and in the system control colour
    ''' otherwise.
    ''' </summary>
    Public Class CheckBox_mit_anderer_Hintergrundfarbe_wenn_checked
        Inherits CheckBox
        Public Sub New()
            Me.Appearance = Appearance.Button
        End Sub
        Private Sub CheckBox_mit_anderer_Hintergrundfarbe_wenn_checked_CheckedChanged(sender As Object, e As EventArgs) Handles Me.CheckedChanged
            If Me.Checked Then
                Me.BackColor = Color.LightGreen
            Else
                Me.BackColor = System.Drawing.SystemColors.Control
            End If
        End Sub
    End Class
    ''' <summary>
    ''' NumericUpDown that records in ValueChanger what caused the current change. The value is
    ''' reset to Programm after ValueChanged handlers have run.
    ''' </summary>
    Public Class NUD
        Inherits NumericUpDown
        Friend ValueChanger As enum_NUDValueChanger = enum_NUDValueChanger.Programm
        Friend Enum enum_NUDValueChanger
            Taste
            Maus
            Schieberegler
            Programm
        End Enum
        Public Overrides Sub UpButton()
            ' Arrow keys also call UpButton and DownButton, so a key-driven change keeps Taste.
            If ValueChanger <> enum_NUDValueChanger.Taste Then ValueChanger = enum_NUDValueChanger.Maus
            MyBase.UpButton()
        End Sub
        Public Overrides Sub DownButton()
            If ValueChanger <> enum_NUDValueChanger.Taste Then ValueChanger = enum_NUDValueChanger.Maus
            MyBase.DownButton()
        End Sub
        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            ' Key presses are marked before the base class handles them and changes the value.
            ValueChanger = enum_NUDValueChanger.Taste
            MyBase.OnKeyDown(e)
        End Sub
        Protected Overrides Sub OnValueChanged(e As EventArgs)
            MyBase.OnValueChanged(e)
            ' Handlers raised by MyBase.OnValueChanged still see the source. It is reset
            ' afterwards.
            ValueChanger = enum_NUDValueChanger.Programm
        End Sub
    End Class
    ''' <summary>
    ''' ToolStripButton whose ValueChanger is Anwender during CheckedChanged handlers raised by a
    ''' click, and Programm otherwise.
    ''' </summary>
    Public Class VerbesserterTSB
        Inherits ToolStripButton
        Friend ValueChanger As enum_TSBValueChanger = enum_TSBValueChanger.Programm
        Protected Overrides Sub OnClick(e As EventArgs)
            ' Set before the base click, so a Checked toggle made during that click is attributed
            ' to the user.
            ValueChanger = enum_TSBValueChanger.Anwender
            MyBase.OnClick(e)
        End Sub
        Protected Overrides Sub OnCheckedChanged(e As EventArgs)
            MyBase.OnCheckedChanged(e)
            ' Reset after the handlers run, so later changes from code read as Programm.
            ValueChanger = enum_TSBValueChanger.Programm
        End Sub
        Friend Enum enum_TSBValueChanger
            Anwender
            Programm
        End Enum
    End Class
End Module
