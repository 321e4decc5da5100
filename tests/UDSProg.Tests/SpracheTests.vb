Imports System.Text.RegularExpressions
Imports Microsoft.Win32

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Job 12: the language file and the language menu.
Public Class SpracheTests
    ''' <summary>
    ''' Climbs five folder levels from the test output folder to reach the program's source folder,
    ''' so the scan below depends on that folder layout.
    ''' </summary>
    Friend Shared ReadOnly Quellordner As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "..", "UDSProg", "src")

    ''' <summary>
    ''' Reads the language file copied next to the test binaries; each call gives a new instance.
    ''' </summary>
    Friend Shared Function Sprachdatei() As cls_CSVDatei
        Dim datei As New cls_CSVDatei
        datei.laden_aus_Datei(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Sprache.csv"))
        Return datei
    End Function

    <Fact>
    Public Sub Jeder_gelesene_Index_hat_in_jeder_Sprache_einen_Text()
        ' The sorted set keeps each index once, however often it appears.
        Dim indizes As New SortedSet(Of Integer)
        For Each datei As String In IO.Directory.GetFiles(Quellordner, "*.vb")
            For Each m As Match In Regex.Matches(IO.File.ReadAllText(datei), "Sprache\((\d+)\)")
                indizes.Add(CInt(m.Groups(1).Value))
            Next
        Next
        ' Without this check, a wrong source path would find no files and the loop below would
        ' pass with nothing tested.
        Assert.True(indizes.Count > 250)
        Dim datei_ As cls_CSVDatei = Sprachdatei()
        Assert.Equal(New String() {"Deutsch", "English", "Français"}, datei_.Überschriften)
        ' Columns 0 to 2 follow the heading order checked above.
        For n As Integer = 0 To 2
            Dim spalte() As String = datei_.Spalte(n)
            For Each k As Integer In indizes
                Assert.False(String.IsNullOrEmpty(spalte(k)), "Sprache(" & k & ") in Spalte " & n)
            Next
        Next
        Assert.Equal("Offlinebetrieb", datei_.Spalte(0)(66))
        Assert.Equal("Offline mode", datei_.Spalte(1)(66))
    End Sub

    <Fact>
    Public Sub Sprachmenue_schaltet_um_und_merkt_sich_die_Wahl()
        ' The form reads these shared values, so they must be set before it is built.
        gesamte_Sprachdatei = Sprachdatei()
        Programmeinstellungen = New cls_Programmeinstellungen
        Programmeinstellungen.laden()
        Sensor = Nothing
        Dim f As New frm_Hauptformular
        f.tsb_Sprache_Francais.PerformClick()
        ' French is column 2, and the choice is stored as the text "2".
        Assert.Equal(2, Programmeinstellungen.mySprache)
        Assert.Equal("Aide", f.tp_Hilfe.Text)
        Assert.True(f.tsb_Sprache_Francais.Checked)
        Assert.Equal("2", cls_Programmeinstellungen.Einstellung_laden("Sprache"))
        f.tsb_Sprache_Deutsch.PerformClick()
        Assert.Equal("Hilfe", f.tp_Hilfe.Text)
        Assert.False(f.tsb_Sprache_Francais.Checked)
        ' Reloading the settings shows that switching back to German stored 0.
        Programmeinstellungen.laden()
        Assert.Equal(0, Programmeinstellungen.mySprache)
        f.Dispose()
    End Sub
End Class
