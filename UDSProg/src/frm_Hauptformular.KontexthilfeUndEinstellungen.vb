' Shows context help for the direct window's command labels and toolbar buttons, and turns edits
' of sensor settings into commands. The two MouseEnter handlers place the help panel
' flp_Direktfenster_Kontexthilfe, set its header label and fill rtb_Direktfenster_Kontexthilfe
' from numbered Sprache entries. A shared MouseLeave handler hides the panel again. Each change
' handler first stores the new value in Sensorkonfiguration and then passes a command letter plus
' the value to Schreiben. Settings kept in a mode register are sent as the whole register: its bit
' array goes through Bitarray_zu_HexByteString and then HexByteString_zu_Wert, and the number is
' appended to the letter.
Option Explicit On
Option Strict On

Imports System.ComponentModel


Partial Public Class frm_Hauptformular
    Inherits System.Windows.Forms.Form

#Region "Kontexthilfe-Anzeige"


    ''' <summary>
    ''' MouseEnter handler for the parameter commands, which come in pairs: a description label and
    ''' its _Befehlssyntax label. Both labels of a pair take the same branch below, so each pair
    ''' shows the same help text.
    ''' </summary>
    Private Sub lbl_Direktfenster_AdresseEinstellen_MouseEnter(ByVal sender As System.Object, _
                                                               ByVal e As System.EventArgs) _
    Handles lbl_Direktfenster_AdresseEinstellen.MouseEnter, _
            lbl_Direktfenster_AdresseEinstellen_Befehlssyntax.MouseEnter, _
            lbl_Direktfenster_AnalogausgangSpanne.MouseEnter, _
            lbl_Direktfenster_AnalogausgangOffset.MouseEnter, _
            lbl_Direktfenster_Underrangeeinstellung.MouseEnter, _
            lbl_Direktfenster_MessfrequenzEinstellen.MouseEnter, _
            lbl_Direktfenster_AnalogausgangSpanne_Befehlssyntax.MouseEnter, _
            lbl_Direktfenster_AnalogausgangOffset_Befehlssyntax.MouseEnter, _
            lbl_Direktfenster_Underrangeeinstellung_Befehlssyntax.MouseEnter, _
            lbl_Direktfenster_MessfrequenzEinstellen_Befehlssyntax.MouseEnter, _
            lbl_Direktfenster_Sendezeit.MouseEnter, _
            lbl_Direktfenster_Sendezeit_Befehlssyntax.MouseEnter, _
            lbl_Direktfenster_Einrastzähler.MouseEnter, _
            lbl_Direktfenster_Einrastzähler_Befehlssyntax.MouseEnter, _
            lbl_Direktfenster_Austastzähler.MouseEnter, _
            lbl_Direktfenster_Austastzähler_Befehlssyntax.MouseEnter, _
            lbl_Direktfenster_OverrangeAustastung.MouseEnter, _
            lbl_Direktfenster_OverrangeAustastung_Befehlssyntax.MouseEnter, _
            lbl_Direktfenster_SpezielleFunktion.MouseEnter, _
            lbl_Direktfenster_SpezielleFunktion_Befehlssyntax.MouseEnter, _
            lbl_Direktfenster_Steigungsabgleich.MouseEnter, _
            lbl_Direktfenster_Steigungsabgleich_Befehlssyntax.MouseEnter, _
            lbl_Direktfenster_Offsetabgleich.MouseEnter, _
            lbl_Direktfenster_Offsetabgleich_Befehlssyntax.MouseEnter, _
            lbl_Direktfenster_Holdbetrieb.MouseEnter, _
            lbl_Direktfenster_Holdbetrieb_Befehlssyntax.MouseEnter, _
            lbl_Direktfenster_Moderegister.MouseEnter, _
            lbl_Direktfenster_Moderegister_Befehlssyntax.MouseEnter, _
            lbl_Direktfenster_Mode1register.MouseEnter, _
            lbl_Direktfenster_Mode1register_Befehlssyntax.MouseEnter, _
            lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt1Position.MouseEnter, _
            lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt1Position_Befehlssyntax.MouseEnter, _
            lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt2Position.MouseEnter, _
            lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt2Position_Befehlssyntax.MouseEnter, _
            lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt1Hysterese.MouseEnter, _
            lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt1Hysterese_Befehlssyntax.MouseEnter, _
            lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt2Hysterese.MouseEnter, _
            lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt2Hysterese_Befehlssyntax.MouseEnter

        ' Parameter commands use a fixed top of 180 and keep the panel's current Left; the toolbar
        ' handler below uses 53 and also sets Left.
        flp_Direktfenster_Kontexthilfe.Top = 180
        flp_Direktfenster_Kontexthilfe.Visible = True

        ' The header comes from the even-indexed control of the pair. A sender at index 5 rounds
        ' down to 4, and one at index 4 stays at 4. This only works if every description label
        ' sits at an even index in its parent and its syntax label directly follows it.
        Dim i As Integer = WievieltesControlInEinemContainer(CType(sender, Control))
        If (i Mod 2 = 1) Then i -= 1
        lbl_Direktfenster_Kontexthilfe.Text = CType(sender, Label).Parent.Controls(i).Text

        ' The sender is cast once here so the If chain below can compare references with Is.
        Dim objekt As Label = CType(sender, Label)

        ' Ausgabe der ausführlichen Beschreibung auf das RichTextBox
        With rtb_Direktfenster_Kontexthilfe
            ' The branches compare object identity, not text. If no branch matches, the
            ' RichTextBox keeps whatever text the previous hover left in it.
            If (objekt Is lbl_Direktfenster_AdresseEinstellen) Or _
               (objekt Is lbl_Direktfenster_AdresseEinstellen_Befehlssyntax) Then
                .Text = Sprache(100) & vbNewLine & vbNewLine & _
                        Sprache(101) & vbNewLine & vbNewLine & _
                        Sprache(102)
            ElseIf (objekt Is lbl_Direktfenster_AnalogausgangSpanne) Or _
                   (objekt Is lbl_Direktfenster_AnalogausgangSpanne_Befehlssyntax) Then
                ' Sprache(105) is a shared lead-in, joined by a space to the entry for this
                ' command. The same pattern repeats in most of the branches below.
                .Text = Sprache(103) & vbNewLine & vbNewLine & _
                        Sprache(104) & vbNewLine & vbNewLine & _
                        Sprache(105) & " " & Sprache(106)
            ElseIf (objekt Is lbl_Direktfenster_AnalogausgangOffset) Or _
                   (objekt Is lbl_Direktfenster_AnalogausgangOffset_Befehlssyntax) Then
                .Text = Sprache(107) & vbNewLine & vbNewLine & _
                        Sprache(108) & vbNewLine & vbNewLine & _
                        Sprache(105) & " " & Sprache(109)
            ElseIf (objekt Is lbl_Direktfenster_Underrangeeinstellung) Or _
                   (objekt Is lbl_Direktfenster_Underrangeeinstellung_Befehlssyntax) Then
                .Text = Sprache(110) & vbNewLine & vbNewLine & _
                        Sprache(111) & vbNewLine & vbNewLine & _
                        Sprache(105) & " " & Sprache(112)
            ElseIf (objekt Is lbl_Direktfenster_MessfrequenzEinstellen) Or _
                   (objekt Is lbl_Direktfenster_MessfrequenzEinstellen_Befehlssyntax) Then
                ' The frequency help ends with a table built row by row with &=. Each row holds
                ' three tab-separated entries taken in order from 115 to 132 and ends with a new
                ' line.
                .Text = Sprache(113) & vbNewLine & vbNewLine & _
                        Sprache(114) & vbNewLine & vbNewLine
                .Text &= Sprache(115) & vbTab & vbTab & Sprache(116) & vbTab & Sprache(117) & vbNewLine
                .Text &= Sprache(118) & vbTab & vbTab & Sprache(119) & vbTab & vbTab & Sprache(120) & vbNewLine
                .Text &= Sprache(121) & vbTab & vbTab & Sprache(122) & vbTab & vbTab & Sprache(123) & vbNewLine
                .Text &= Sprache(124) & vbTab & vbTab & Sprache(125) & vbTab & vbTab & Sprache(126) & vbNewLine
                .Text &= Sprache(127) & vbTab & vbTab & Sprache(128) & vbTab & vbTab & Sprache(129) & vbNewLine
                .Text &= Sprache(130) & vbTab & vbTab & Sprache(131) & vbTab & vbTab & Sprache(132) & vbNewLine
            ElseIf (objekt Is lbl_Direktfenster_Sendezeit) Or _
                   (objekt Is lbl_Direktfenster_Sendezeit_Befehlssyntax) Then
                .Text = Sprache(133) & vbNewLine & vbNewLine & _
                        Sprache(105) & " " & Sprache(134)
            ElseIf (objekt Is lbl_Direktfenster_Einrastzähler) Or _
                   (objekt Is lbl_Direktfenster_Einrastzähler_Befehlssyntax) Then
                .Text = Sprache(135) & vbNewLine & vbNewLine & _
                        Sprache(105) & " " & Sprache(136)
            ElseIf (objekt Is lbl_Direktfenster_Austastzähler) Or _
                   (objekt Is lbl_Direktfenster_Austastzähler_Befehlssyntax) Then
                .Text = Sprache(137) & vbNewLine & vbNewLine & _
                        Sprache(105) & " " & Sprache(138)
            ElseIf (objekt Is lbl_Direktfenster_OverrangeAustastung) Or _
                   (objekt Is lbl_Direktfenster_OverrangeAustastung_Befehlssyntax) Then
                .Text = Sprache(139) & vbNewLine & vbNewLine & _
                        Sprache(140) & vbNewLine & vbNewLine & _
                        Sprache(105) & " " & Sprache(141)
            ElseIf (objekt Is lbl_Direktfenster_SpezielleFunktion) Or _
                   (objekt Is lbl_Direktfenster_SpezielleFunktion_Befehlssyntax) Then
                .Text = Sprache(142) & vbNewLine & vbNewLine & _
                        Sprache(143) & vbNewLine & vbNewLine & _
                        Sprache(105) & " " & Sprache(144)
            ElseIf (objekt Is lbl_Direktfenster_Steigungsabgleich) Or _
                   (objekt Is lbl_Direktfenster_Steigungsabgleich_Befehlssyntax) Then
                ' The slope and offset trim entries show a single text with no syntax line.
                .Text = Sprache(145)
            ElseIf (objekt Is lbl_Direktfenster_Offsetabgleich) Or _
                   (objekt Is lbl_Direktfenster_Offsetabgleich_Befehlssyntax) Then
                .Text = Sprache(146)
            ElseIf (objekt Is lbl_Direktfenster_Holdbetrieb) Or _
                   (objekt Is lbl_Direktfenster_Holdbetrieb_Befehlssyntax) Then
                .Text = Sprache(147) & vbNewLine & vbNewLine & _
                        Sprache(148) & vbNewLine & vbNewLine & _
                        Sprache(149)
            ElseIf (objekt Is lbl_Direktfenster_Moderegister) Or _
                   (objekt Is lbl_Direktfenster_Moderegister_Befehlssyntax) Then
                .Text = Sprache(150) & vbNewLine & _
                        vbNewLine & _
                        Sprache(151)
            ElseIf (objekt Is lbl_Direktfenster_Mode1register) Or _
                   (objekt Is lbl_Direktfenster_Mode1register_Befehlssyntax) Then
                ' This branch shows the same two entries, 150 and 151, as the Moderegister branch
                ' above, so both register labels display identical help.
                .Text = Sprache(150) & vbNewLine & _
                        vbNewLine & _
                        Sprache(151)
            ElseIf (objekt Is lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt1Position) Or _
                   (objekt Is lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt1Position_Befehlssyntax) Then
                .Text = Sprache(152) & vbNewLine & vbNewLine & _
                        Sprache(105) & " " & Sprache(153)
            ElseIf (objekt Is lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt2Position) Or _
                   (objekt Is lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt2Position_Befehlssyntax) Then
                .Text = Sprache(154) & vbNewLine & vbNewLine & _
                        Sprache(105) & " " & Sprache(155)
            ElseIf (objekt Is lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt1Hysterese) Or _
                   (objekt Is lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt1Hysterese_Befehlssyntax) Then
                .Text = Sprache(156) & vbNewLine & vbNewLine & _
                        Sprache(105) & " " & Sprache(157)
            ElseIf (objekt Is lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt2Hysterese) Or _
                   (objekt Is lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt2Hysterese_Befehlssyntax) Then
                .Text = Sprache(158) & vbNewLine & vbNewLine & _
                        Sprache(105) & " " & Sprache(159)
            End If
        End With

    End Sub


    '''<summary>
    '''  Ermittelt die Nummer eines bestimmten Controls in einem Container
    '''</summary>
    Private Function WievieltesControlInEinemContainer(ByVal empf_Control As Control) As Integer
        ' The control must have a Parent; the search runs over that parent's Controls collection.
        Dim conTainer As Control = empf_Control.Parent

        ' This is a linear scan by reference. If the control is not found, the function ends
        ' without Return and yields the Integer default 0, so callers would then read the first
        ' item.
        For u As Integer = 0 To conTainer.Controls.Count - 1
            If conTainer.Controls(u) Is empf_Control Then
                Return u
            End If
        Next
    End Function


    ''' <summary>
    ''' One MouseLeave handler serves both the labels and the toolbar buttons of both MouseEnter
    ''' handlers. It only hides the panel, and the next MouseEnter overwrites its texts.
    ''' </summary>
    Private Sub lbl_Direktfenster_AdresseEinstellen_MouseLeave(ByVal sender As System.Object, _
                                                               ByVal e As System.EventArgs) _
    Handles tsb_Direktfenster_Konfiguration_ausgeben.MouseLeave, _
            tsb_Direktfenster_Versionsnummer.MouseLeave, _
            lbl_Direktfenster_AdresseEinstellen.MouseLeave, _
            lbl_Direktfenster_AdresseEinstellen_Befehlssyntax.MouseLeave, _
            lbl_Direktfenster_AnalogausgangSpanne.MouseLeave, _
            lbl_Direktfenster_AnalogausgangOffset.MouseLeave, _
            lbl_Direktfenster_Underrangeeinstellung.MouseLeave, _
            lbl_Direktfenster_MessfrequenzEinstellen.MouseLeave, _
            tsb_Direktfenster_SpeichernDerEinstellung.MouseLeave, _
            tsb_Direktfenster_Schrankenfunktion.MouseLeave, _
            tsb_Direktfenster_TemperaturregisterAusgeben.MouseLeave, _
            lbl_Direktfenster_AnalogausgangSpanne_Befehlssyntax.MouseLeave, _
            lbl_Direktfenster_AnalogausgangOffset_Befehlssyntax.MouseLeave, _
            lbl_Direktfenster_Underrangeeinstellung_Befehlssyntax.MouseLeave, _
            lbl_Direktfenster_MessfrequenzEinstellen_Befehlssyntax.MouseLeave, _
            lbl_Direktfenster_Sendezeit.MouseLeave, _
            lbl_Direktfenster_Sendezeit_Befehlssyntax.MouseLeave, _
            lbl_Direktfenster_Einrastzähler.MouseLeave, _
            lbl_Direktfenster_Einrastzähler_Befehlssyntax.MouseLeave, _
            lbl_Direktfenster_Austastzähler.MouseLeave, _
            lbl_Direktfenster_Austastzähler_Befehlssyntax.MouseLeave, _
            lbl_Direktfenster_OverrangeAustastung.MouseLeave, _
            lbl_Direktfenster_OverrangeAustastung_Befehlssyntax.MouseLeave, _
            lbl_Direktfenster_SpezielleFunktion.MouseLeave, _
            lbl_Direktfenster_SpezielleFunktion_Befehlssyntax.MouseLeave, _
            lbl_Direktfenster_Steigungsabgleich.MouseLeave, _
            lbl_Direktfenster_Steigungsabgleich_Befehlssyntax.MouseLeave, _
            lbl_Direktfenster_Offsetabgleich.MouseLeave, _
            lbl_Direktfenster_Offsetabgleich_Befehlssyntax.MouseLeave, _
            lbl_Direktfenster_Holdbetrieb.MouseLeave, _
            lbl_Direktfenster_Holdbetrieb_Befehlssyntax.MouseLeave, _
            lbl_Direktfenster_Konfiguration_ausgeben_Befehlssyntax.MouseLeave, _
            lbl_Direktfenster_Versionsnummer_Befehlssyntax.MouseLeave, _
            lbl_Direktfenster_TemperaturregisterAusgeben_Befehlssyntax.MouseLeave, _
            lbl_Direktfenster_SpeichernDerEinstellung_Befehlssyntax.MouseLeave, _
            lbl_Direktfenster_Moderegister.MouseLeave, _
            lbl_Direktfenster_Moderegister_Befehlssyntax.MouseLeave, _
            lbl_Direktfenster_Mode1register.MouseLeave, _
            lbl_Direktfenster_Mode1register_Befehlssyntax.MouseLeave, _
            lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt1Position.MouseLeave, _
            lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt1Position_Befehlssyntax.MouseLeave, _
            lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt2Position.MouseLeave, _
            lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt2Position_Befehlssyntax.MouseLeave, _
            lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt1Hysterese.MouseLeave, _
            lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt1Hysterese_Befehlssyntax.MouseLeave, _
            lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt2Hysterese.MouseLeave, _
            lbl_Direktfenster_Schaltpunkteinstellung_Schaltpunkt2Hysterese_Befehlssyntax.MouseLeave, _
            lbl_Direktfenster_Schrankenfunktion_Befehlssyntax.MouseLeave

        flp_Direktfenster_Kontexthilfe.Visible = False

    End Sub


    ''' <summary>
    ''' MouseEnter handler for commands without parameters. It reacts both to the toolbar buttons
    ''' and to their _Befehlssyntax labels.
    ''' </summary>
    Private Sub tsb_Direktfenster_Konfiguration_ausgeben_MouseEnter(ByVal sender As System.Object, _
                                                                     ByVal e As System.EventArgs) _
    Handles tsb_Direktfenster_Konfiguration_ausgeben.MouseEnter, _
            tsb_Direktfenster_Versionsnummer.MouseEnter, _
            tsb_Direktfenster_SpeichernDerEinstellung.MouseEnter, _
            tsb_Direktfenster_Schrankenfunktion.MouseEnter, _
            tsb_Direktfenster_TemperaturregisterAusgeben.MouseEnter, _
            lbl_Direktfenster_Konfiguration_ausgeben_Befehlssyntax.MouseEnter, _
            lbl_Direktfenster_Versionsnummer_Befehlssyntax.MouseEnter, _
            lbl_Direktfenster_TemperaturregisterAusgeben_Befehlssyntax.MouseEnter, _
            lbl_Direktfenster_SpeichernDerEinstellung_Befehlssyntax.MouseEnter, _
            lbl_Direktfenster_Schrankenfunktion_Befehlssyntax.MouseEnter

        ' The sender is kept as Object because it may be a ToolStripButton or a Label. The Is
        ' comparisons work for either type.
        Dim objekt As Object = sender

        flp_Direktfenster_Kontexthilfe.Top = 53

        ' Positionierung der Kontext-Hilfe im Groß- bzw. Kleinformat
        If (objekt Is tsb_Direktfenster_Konfiguration_ausgeben) Or _
           (objekt Is lbl_Direktfenster_Konfiguration_ausgeben_Befehlssyntax) Then
            ' Only the configuration help starts at the group box's left edge plus 10. It is the
            ' one entry that appends the wide fixed-width example below.
            flp_Direktfenster_Kontexthilfe.Left = gb_Direktfenster_Ausgabe.Left + 10
        Else
            ' All other entries are placed 105 pixels left of the output text box's right edge.
            flp_Direktfenster_Kontexthilfe.Left = txt_Direktfenster_Ausgabe.Right - 105
        End If

        ' The panel is made visible only after Top and Left are set, so it appears directly at its
        ' new spot.
        flp_Direktfenster_Kontexthilfe.Visible = True

        ' Kopfzeile ausgeben
        If sender.GetType().ToString() = "System.Windows.Forms.ToolStripButton" Then
            lbl_Direktfenster_Kontexthilfe.Text = (CType(sender, ToolStripButton)).Text
        Else
            ' For a label, its position in its parent is used as an index into the toolbar's
            ' Items. A label at index 2 shows the text of toolbar item 2, so the label order must
            ' match the button order.
            lbl_Direktfenster_Kontexthilfe.Text = ts_Direktfenster_BefehleOhneParameter.Items(WievieltesControlInEinemContainer(CType(sender, Label))).Text
        End If

        ' Ausgabe der ausführlichen Beschreibung auf das RichTextBox
        With rtb_Direktfenster_Kontexthilfe
            If (objekt Is tsb_Direktfenster_Konfiguration_ausgeben) Or _
               (objekt Is lbl_Direktfenster_Konfiguration_ausgeben_Befehlssyntax) Then
                ' Anhang
                .Text = Sprache(160) & vbNewLine & vbNewLine
                .Text &= Sprache(161) & vbNewLine

                ' Beispiel ausgeben, manuell zusammengestellt
                .SelectionStart = .Text.Length
                .SelectionFont = New Font("Lucida Console", 7.5)
                .AppendText("$0105$0100$2500$0F61$0304$1E00$0A14$01F4$03E8$0000$03E8" & vbNewLine)
                ' The caret and font are set again before the second line so that this line also
                ' gets the monospaced font.
                .SelectionStart = .Text.Length
                .SelectionFont = New Font("Lucida Console", 7.5)
                ' This line of letters sits under the example string. The fixed-width font keeps
                ' each character in the same column as the line above.
                .AppendText(" Y X  M N  C L  U A  E T  R F  H G  1    2    O    S")

            ElseIf (objekt Is tsb_Direktfenster_Versionsnummer) Or _
                   (objekt Is lbl_Direktfenster_Versionsnummer_Befehlssyntax) Then
                .Text = Sprache(162)
            ElseIf (objekt Is tsb_Direktfenster_Schrankenfunktion) Or _
                   (objekt Is lbl_Direktfenster_Schrankenfunktion_Befehlssyntax) Then
                .Text = Sprache(163)
            ElseIf (objekt Is tsb_Direktfenster_TemperaturregisterAusgeben) Or _
                   (objekt Is lbl_Direktfenster_TemperaturregisterAusgeben_Befehlssyntax) Then
                .Text = Sprache(164)
            ElseIf (objekt Is tsb_Direktfenster_SpeichernDerEinstellung) Or _
                   (objekt Is lbl_Direktfenster_SpeichernDerEinstellung_Befehlssyntax) Then
                ' Only the save entry combines two texts, separated by a blank line.
                .Text = Sprache(165) & vbNewLine & vbNewLine & _
                        Sprache(166)
            End If
        End With
    End Sub

#End Region

    ''' <summary>
    ''' Clamps configuration values that lie outside their ranges and sends each corrected value
    ''' back. Offset and span are limited to 10000, and both switch point positions to the range
    ''' from Sensor.MinRange to Sensor.MaxRange * 1.2. Each check is independent, so one call can
    ''' show several messages, each naming the old value and the limit.
    ''' </summary>
    Private Sub KonfigurationszeichenfolgeAufValiditätPrüfen()

        If Sensorkonfiguration.Analogausgang_Offset > 10000 Then
            MsgBox(Sprache(225) & CStr(Sensorkonfiguration.Analogausgang_Offset) & Sprache(226))
            Sensorkonfiguration.Analogausgang_Offset = 10000
            ' The corrected value goes to Schreiben with the same letter that the matching change
            ' handler uses, here O.
            Schreiben("O" & Sensorkonfiguration.Analogausgang_Offset)
        End If

        If Sensorkonfiguration.Analogausgang_Spanne > 10000 Then
            MsgBox(Sprache(227) & CStr(Sensorkonfiguration.Analogausgang_Spanne) & Sprache(226))
            Sensorkonfiguration.Analogausgang_Spanne = 10000
            Schreiben("S" & Sensorkonfiguration.Analogausgang_Spanne)
        End If

        ' Sensor.MinRange itself passes. Because of ElseIf, at most one correction is made per
        ' switch point.
        If Sensorkonfiguration.SP1_Position < Sensor.MinRange Then
            MsgBox(Sprache(228) & CStr(Sensorkonfiguration.SP1_Position) & Sprache(229) & CStr(Sensor.MinRange) & _
                                   Sprache(230) & CStr(Sensor.MinRange) & Sprache(231))
            Sensorkonfiguration.SP1_Position = Sensor.MinRange
            Schreiben("1" & Sensorkonfiguration.SP1_Position)
        ElseIf Sensorkonfiguration.SP1_Position > (Sensor.MaxRange * 1.2) Then
            MsgBox(Sprache(228) & CStr(Sensorkonfiguration.SP1_Position) & Sprache(232) & CStr(Sensor.MaxRange * 1.2) & _
                                   Sprache(233) & CStr(Sensor.MaxRange * 1.2) & Sprache(231))
            ' CShort rounds the Double to the nearest whole number, and ties go to the even one.
            ' It throws OverflowException if the product exceeds the Short range.
            Sensorkonfiguration.SP1_Position = CShort(Sensor.MaxRange * 1.2)
            Schreiben("1" & Sensorkonfiguration.SP1_Position)
        End If


        If Sensorkonfiguration.SP2_Position < Sensor.MinRange Then
            MsgBox(Sprache(234) & CStr(Sensorkonfiguration.SP2_Position) & Sprache(229) & CStr(Sensor.MinRange) & _
                                   Sprache(230) & CStr(Sensor.MinRange) & Sprache(231))
            Sensorkonfiguration.SP2_Position = Sensor.MinRange
            Schreiben("2" & Sensorkonfiguration.SP2_Position)
        ElseIf Sensorkonfiguration.SP2_Position > (Sensor.MaxRange * 1.2) Then
            MsgBox(Sprache(234) & CStr(Sensorkonfiguration.SP2_Position) & Sprache(232) & CStr(Sensor.MaxRange * 1.2) & _
                   Sprache(233) & CStr(Sensor.MaxRange * 1.2) & Sprache(231))
            Sensorkonfiguration.SP2_Position = CShort(Sensor.MaxRange * 1.2)
            Schreiben("2" & Sensorkonfiguration.SP2_Position)
        End If

    End Sub

#Region "Befehlsemitterung des Direktfensters"


    ''' <summary>
    ''' Saving takes a fresh clone of the current configuration as the new baseline before sending
    ''' the save command.
    ''' </summary>
    Private Sub tsb_Direktfenster_SpeichernDerEinstellung_Click(ByVal sender As System.Object, _
                                                                ByVal e As System.EventArgs) _
    Handles tsb_Direktfenster_SpeichernDerEinstellung.Click
        ' Sensorkonfiguration_vor_Änderungen klonen, um neue Änderung als letzte abspeichern zu können
        Sensorkonfiguration_vor_Änderungen = Sensorkonfiguration.klonen
        btn_Programmieren_aktivieren_oder_deaktivieren()
        ' The save command W is sent at once, without going through Schreiben.
        SchreibenWirklich("W")
        ' Warten(200) runs after the save command and before the handler returns.
        Warten(200)
    End Sub

#End Region

#Region "Allgemeine Einstellungen"



    '''<summary>
    '''  Zustand “Grenzschalter” oder “Bereichsüberwachung” hat sich geändert
    '''  Schaltpunktformulare informieren, neu zeichnen und gegebenenfalls korrigieren
    '''</summary>
    Private Sub rb_Schaltpunkte_Art_Bereichsüberwachung_geändert(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                                                 Handles rb_Schaltpunkte_Art_Bereichsüberwachung.CheckedChanged
        ' Token guards against re-entry. While it is True, nested CheckedChanged calls caused by
        ' the refreshes or by Schreiben are ignored, and it is reset to False at the end.
        If Token = False Then
            Token = True
            ' Only this radio button's CheckedChanged is handled. When both buttons share a group,
            ' choosing either one changes this button too, so the handler runs in both directions.
            Schaltpunkt1.Schaltpunkte_Art = Not rb_Schaltpunkte_Art_Grenzschalter.Checked
            Schaltpunkt2.Schaltpunkte_Art = Not rb_Schaltpunkte_Art_Grenzschalter.Checked
            ' The switch point forms are repainted after their Schaltpunkte_Art has changed, so
            ' the drawing follows the new mode.
            Schaltpunkt1.pb_graphische_Darstellung.Refresh()
            Schaltpunkt2.pb_graphische_Darstellung.Refresh()
            Sensorkonfiguration.Schaltpunkte_Art = rb_Schaltpunkte_Art_Bereichsüberwachung.Checked
            ' Moderegister1 is sent as a whole under M. Its bit array becomes a hex byte string,
            ' that string becomes a number, and CStr turns the number into decimal text after the
            ' letter.
            Schreiben("M" & CStr(HexByteString_zu_Wert(Bitarray_zu_HexByteString(Sensorkonfiguration.Moderegister1))))
            Token = False
        End If
    End Sub

#End Region

#Region "Analogausgang-Einstellungen"
    ' ******************************************************************************************************
    ' *********************               Analogausgangseinstellungen          *****************************
    ' ******************************************************************************************************

    Private Sub Analogausgang_Offset_geändert(ByVal Wert As Short) Handles Analogausgang.Position_geändert
        ' The analog output control reuses the switch point events: Position_geändert carries the
        ' offset and Hysterese_geändert carries the span.
        Sensorkonfiguration.Analogausgang_Offset = Wert
        Schreiben("O" & CStr(Sensorkonfiguration.Analogausgang_Offset))
    End Sub

    Private Sub Analogausgang_Spanne_geändert(ByVal Wert As Short) Handles Analogausgang.Hysterese_geändert
        Sensorkonfiguration.Analogausgang_Spanne = Wert
        Schreiben("S" & CStr(Sensorkonfiguration.Analogausgang_Spanne))
        ' Only a span change repaints the analog output drawing here.
        Analogausgang.pb_graphische_Darstellung.Refresh()
    End Sub

    Private Sub Analogausgang_Analogausgang_Steigungsrichtung_geändert(ByVal Wert As Boolean) Handles Analogausgang.Analogausgang_Steigungsrichtung_geändert
        Sensorkonfiguration.Analogausgang_invertiert = Wert
        ' The direction is sent through the same M command with Moderegister1 that the mode and
        ' NO/NC changes use.
        Schreiben("M" & CStr(HexByteString_zu_Wert(Bitarray_zu_HexByteString(Sensorkonfiguration.Moderegister1))))
    End Sub

#End Region

#Region "Schaltpunktspezifische Einstellungen"
    ' *****************************************************************************************************
    ' ************************      Parameter beim Schaltpunkt 1        **************************************
    ' *****************************************************************************************************

    Private Sub Schaltpunkt1_Position_geändert(ByVal Wert As Short) Handles Schaltpunkt1.Position_geändert
        Sensorkonfiguration.SP1_Position = Wert
        ' Positions are sent as decimal text after 1 for the first switch point and 2 for the
        ' second. These are the same letters KonfigurationszeichenfolgeAufValiditätPrüfen uses.
        Schreiben("1" & CStr(Sensorkonfiguration.SP1_Position))
    End Sub

    Private Sub Schaltpunkt1_Hysterese_geändert(ByVal Wert As Short) Handles Schaltpunkt1.Hysterese_geändert
        ' The Short from the event is narrowed to Byte. CByte throws OverflowException for values
        ' outside 0 to 255.
        Sensorkonfiguration.SP1_Hysterese = CByte(Wert)
        ' Hysteresis uses H for switch point 1 and G for switch point 2.
        Schreiben("H" & Sensorkonfiguration.SP1_Hysterese)
    End Sub

    Private Sub Schaltpunkt1_Öffner_oder_Schließer_geändert(ByVal Wert As Boolean) Handles Schaltpunkt1.Schaltpunkt_Öffner_oder_Schließer_geändert
        Sensorkonfiguration.SP1_Schließer = Wert
        Schreiben("M" & CStr(HexByteString_zu_Wert(Bitarray_zu_HexByteString(Sensorkonfiguration.Moderegister1))))
    End Sub

    ' *****************************************************************************************************
    ' *******************************      Parameter beim Schaltpunkt 2        ****************************
    ' *****************************************************************************************************

    Private Sub Schaltpunkt2_Position_geändert(ByVal Wert As Short) Handles Schaltpunkt2.Position_geändert
        Sensorkonfiguration.SP2_Position = Wert
        Schreiben("2" & CStr(Sensorkonfiguration.SP2_Position))
    End Sub

    Private Sub Schaltpunkt2_Hysterese_geändert(ByVal Wert As Short) Handles Schaltpunkt2.Hysterese_geändert
        ' Same narrowing to Byte as for switch point 1.
        Sensorkonfiguration.SP2_Hysterese = CByte(Wert)
        Schreiben("G" & Sensorkonfiguration.SP2_Hysterese)
    End Sub

    Private Sub Schaltpunkt2_Öffner_oder_Schließer_geändert(ByVal Wert As Boolean) Handles Schaltpunkt2.Schaltpunkt_Öffner_oder_Schließer_geändert
        Sensorkonfiguration.SP2_Schließer = Wert
        Schreiben("M" & CStr(HexByteString_zu_Wert(Bitarray_zu_HexByteString(Sensorkonfiguration.Moderegister1))))
    End Sub

#End Region

    Private Sub cb_Hysterese_Maßeinheit_SelectedIndexChanged(ByVal sender As System.Object, _
                                                             ByVal e As System.EventArgs) _
    Handles cb_Hysterese_Maßeinheit.SelectedIndexChanged
        ' The selected index is stored, and Moderegister2 is sent as a whole under N.
        Sensorkonfiguration.Hysterese_Maßeinheit = cb_Hysterese_Maßeinheit.SelectedIndex
        Schreiben("N" & CStr(HexByteString_zu_Wert(Bitarray_zu_HexByteString(Sensorkonfiguration.Moderegister2))))
        ' Both switch point forms show the chosen unit text. This needs a selected item, because
        ' SelectedItem is Nothing when the index is -1.
        Schaltpunkt1.lbl_MaßeinheitBeiHysterese.Text = cb_Hysterese_Maßeinheit.SelectedItem.ToString
        Schaltpunkt2.lbl_MaßeinheitBeiHysterese.Text = cb_Hysterese_Maßeinheit.SelectedItem.ToString
    End Sub


#Region "Sonstiges"


    '''<summary>
    '''  Wenn neuer Zyklustakt ausgewählt
    '''</summary>
    '''
    Private Sub cb_Messzykluszeit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                                        Handles cb_Messzykluszeit.SelectedIndexChanged
        ' The selected item itself is converted with CByte, so the items must be numbers or
        ' numeric strings from 0 to 255. The C command then carries the whole
        ' Zykluszeit_und_Fenster register, converted the same way as the mode registers.
        Sensorkonfiguration.Zykluszeit = CByte(cb_Messzykluszeit.SelectedItem)
        Schreiben("C" & HexByteString_zu_Wert(Bitarray_zu_HexByteString(Sensorkonfiguration.Zykluszeit_und_Fenster)))
    End Sub

    Private Sub nud_Under_Range_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                             Handles nud_Under_Range.ValueChanged
        ' A value of 81 only matters when debugmode is set. In that case the handler stops in the
        ' debugger and shows the current call stack, and the setting is still stored and sent
        ' afterwards.
        If nud_Under_Range.Value = 81 Then
            If debugmode Then
                Debugger.Break()
                '----
                ' Backtrace ausgeben.
                Dim oST As System.Diagnostics.StackTrace
                Dim oSF As System.Diagnostics.StackFrame
                Dim sError As String = ""

                ' StackTrace(True) captures file and line details where they are available. Each
                ' frame's text is then joined into one message.
                oST = New System.Diagnostics.StackTrace(True)

                For Each oSF In oST.GetFrames()
                    sError &= oSF.ToString()
                Next
                MsgBox(sError)
            End If
        End If

        ' Convert.ToByte rounds the Decimal to the nearest whole number, with ties going to the
        ' even one, so 2.5 becomes 2. It throws for values outside 0 to 255.
        Sensorkonfiguration.Underrange = Convert.ToByte(DirectCast(sender, NumericUpDown).Value)
        Schreiben("U" & CStr(Sensorkonfiguration.Underrange))
    End Sub

    Private Sub nud_Sendezeit_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                           Handles nud_Sendezeit.ValueChanged
        ' lbl_Sendezeit_auto is shown only while the value is 0.
        lbl_Sendezeit_auto.Visible = (nud_Sendezeit.Value = 0)
        Sensorkonfiguration.Sendezeit = Convert.ToByte(nud_Sendezeit.Value)
        ' L carries the send time and X carries the offset trim, each as the Byte converted the
        ' same way as the underrange value.
        Schreiben("L" & Sensorkonfiguration.Sendezeit)
    End Sub


    Private Sub nud_Offsetabgleich_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                                Handles nud_Offsetabgleich.ValueChanged
        Sensorkonfiguration.Offsetabgleich = Convert.ToByte(nud_Offsetabgleich.Value)
        Schreiben("X" & Sensorkonfiguration.Offsetabgleich)
    End Sub

#End Region

End Class
