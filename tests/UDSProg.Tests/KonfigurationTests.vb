' Job 9: a configuration saved as a .T4N command list and loaded again, and the bit registers it rests on.
Public Class KonfigurationTests
    ' Steigung 12, Offset 34, Mode1 81, Mode2 09, Zyklus/Fenster 43 (Zyklus &H40, Fenster 8), Sendezeit 05,
    ' Underrange 10, Adresse 23, Einrast 02, Ausrast 03, Overrange 04, Spezial 00, Hysteresen 0A/14,
    ' SP1 500, SP2 -200, Offset 100, Spanne 2000.
    Friend Const Zeile As String = "$1234$8109$4305$1023$0203$0400$0A14$01F4$FF38$0064$07D0"

    ''' <summary>
    ''' Loads Zeile, writes it as a command list file, reads that file into a fresh object and
    ''' expects the same list back; SP2 also shows that $FF38 must be read as a signed 16-bit word,
    ''' 65336 − 65536 = −200.
    ''' </summary>
    <Fact>
    Public Sub Befehlsliste_speichern_und_laden_gibt_dieselben_Einstellungen()
        Dim quelle As New cls_Sensorkonfiguration
        quelle.AusKonfigurationstring(Zeile)
        Dim datei As String = IO.Path.GetTempFileName()
        quelle.als_Befehlsliste_speichern(datei)
        Dim ziel As New cls_Sensorkonfiguration
        ziel.AusBefehlslistendatei(datei)
        IO.File.Delete(datei)
        Assert.Equal(quelle.als_Befehlsliste(), ziel.als_Befehlsliste())
        Assert.Equal(CShort(500), ziel.SP1_Position)
        Assert.Equal(CShort(-200), ziel.SP2_Position)
        Assert.Equal(CShort(2000), ziel.Analogausgang_Spanne)
        Assert.Equal(CByte(20), ziel.SP2_Hysterese)
        Assert.True(ziel.HLD)
        Assert.True(ziel.Schaltpunkte_Art)
        Assert.Equal(CByte(&H40), ziel.Zykluszeit)
        Assert.Equal(CByte(8), ziel.Fensterbreite)
    End Sub

    ''' <summary>
    ''' Zykluszeit and Fensterbreite are expected to be two views of the one byte $43: setting
    ''' either must keep the other, and a width of 1 must read back as 32 with the whole byte, cycle
    ''' bits included, at zero.
    ''' </summary>
    <Fact>
    Public Sub Zykluszeit_und_Fensterbreite_teilen_sich_ein_Register()
        Dim k As New cls_Sensorkonfiguration
        k.AusKonfigurationstring(Zeile)
        k.Zykluszeit = &H8
        Assert.Equal(CByte(&H8), k.Zykluszeit)
        Assert.Equal(CByte(8), k.Fensterbreite)
        k.Zykluszeit = &H4
        Assert.Equal(CByte(&H4), k.Zykluszeit)
        k.Fensterbreite = 2
        Assert.Equal(CByte(2), k.Fensterbreite)
        Assert.Equal(CByte(&H4), k.Zykluszeit)
        k.Fensterbreite = 1
        Assert.Equal(CByte(32), k.Fensterbreite)
        Assert.Equal("00000000", Bitarray_zu_String(k.Zykluszeit_und_Fenster))
    End Sub

    <Fact>
    Public Sub Moderegister_Bits_liegen_an_ihren_Stellen()
        Dim k As New cls_Sensorkonfiguration
        ' An all-zero line, so that only the four bits set below show in the mode registers.
        k.AusKonfigurationstring("$0000$0000$0000$0000$0000$0000$0000$0000$0000$0000$0000")
        k.HLD = True
        k.Hysterese_Maßeinheit = 1
        k.Analogausgang_invertiert = True
        k.SP1_Schließer = True
        Assert.Equal("@aM18", k.als_Befehlsliste().Split(CChar(vbLf))(12).Trim())
        Assert.Equal("@aN17", k.als_Befehlsliste().Split(CChar(vbLf))(13).Trim())
        Assert.Equal("12", Bitarray_zu_HexByteString(k.Moderegister1))
        Assert.Equal(1, k.Hysterese_Maßeinheit)
        ' A configuration that never loaded a line reports −1 as the unit.
        Assert.Equal(-1, New cls_Sensorkonfiguration().Hysterese_Maßeinheit)
    End Sub

    ' The hold check takes two complete configuration lines in a row and gives back the first.
    <Fact>
    Public Sub Holdpruefung_erkennt_nur_zwei_vollstaendige_Zeilen()
        ' Each line is 11 groups of five characters (55), so zwei holds two complete lines, the
        ' second without the lowest bit of mode register 2.
        Dim zwei As String = Zeile & vbCrLf & Zeile.Replace("$8109", "$8108") & vbCrLf
        Assert.Equal(Zeile, enthält_Empfangsstringabschnitt_2_Konfigurationsstrings_hintereinander(zwei))
        ' A broken separator, lower-case hex, or a first line with its start cut off must each
        ' give an empty string.
        Assert.Equal("", enthält_Empfangsstringabschnitt_2_Konfigurationsstrings_hintereinander(zwei.Replace("$07D0" & vbCrLf & "$", "$07D0" & vbLf & "$$")))
        Assert.Equal("", enthält_Empfangsstringabschnitt_2_Konfigurationsstrings_hintereinander(zwei.Replace("$0A14", "$0a14")))
        Assert.Equal("", enthält_Empfangsstringabschnitt_2_Konfigurationsstrings_hintereinander("1400" & zwei.Substring(4)))
    End Sub
End Class
