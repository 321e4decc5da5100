' Shows and edits one output setting of a sensor, either a switch point (position plus hysteresis,
' opener or closer) or an analog output (offset plus span, optionally inverted), and draws a
' schematic of it. Each value has a number field (nud_) and a slider (tb_) that copy into each
' other, and the copy direction depends on the field's ValueChanger marker. Host code sets _Art
' first, then calls Initialisierung_nach_Sensoränderung for the ranges and
' Konfiguration_darstellen to load values. User edits come back through the Friend events. The
' Paint handler reads shared state in mod_Haupt (Sensor, Sensorkonfiguration) and the live value
' in aktuelle_Werte_Modus__Wert.
Option Explicit On 
Partial Class uc_Schaltpunkt
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Selects between the two switch-point drawings in the Paint handler: False gives the green
    ''' single-threshold picture and True gives the blue window picture. Only the first
    ''' Konfiguration_darstellen overload sets it.
    ''' </summary>
    Friend Schaltpunkte_Art As Boolean

    ''' <summary>
    ''' Position_geändert and Hysterese_geändert pass the slider value, which is already
    ''' synchronised when they are raised. They are not raised when the number field's ValueChanger
    ''' is Programm.
    ''' </summary>
    Friend Event Position_geändert(ByVal Wert As Short)
    Friend Event Hysterese_geändert(ByVal Wert As Short)
    Friend Event Schaltpunkt_Öffner_oder_Schließer_geändert(ByVal Wert As Boolean)
    Friend Event Analogausgang_Steigungsrichtung_geändert(ByVal Wert As Boolean)

    ''' <summary>
    ''' A live measured value, where any negative value means none. The Paint handler draws the
    ''' yellow marker only when this is 0 or greater.
    ''' </summary>
    Friend aktuelle_Werte_Modus__Wert As Integer = -1

    ''' <summary>
    ''' Re-entry guard for rb_NO_CheckedChanged. While the event is being raised, a nested
    ''' CheckedChanged on rb_NO does not repaint or raise the event a second time.
    ''' </summary>
    Private Token As Boolean             'antikippere die Öffner und Schließer
    Private XDelta As Integer            'Übergangswert beim Verschieben
    Public Enum enum_Art
        Schaltpunkt
        Analogausgang
    End Enum

    Private my_Art As enum_Art
    ''' <summary>
    ''' The setter relabels both value rows, sets the slider colours and hides the controls of the
    ''' other kind. Initialisierung_nach_Sensoränderung and the Paint handler both branch on this
    ''' value, so it should be set before they run.
    ''' </summary>
    Public Property _Art() As enum_Art
        Get
            Return my_Art
        End Get
        Set(ByVal Value As enum_Art)
            my_Art = Value
            Select Case my_Art
                Case enum_Art.Schaltpunkt
                    cb_Analogausgang_invertiert.Visible = False
                    lbl_Position.Text = "_Position_"
                    lbl_Hysterese.Text = "_Hysterese_"
                    tb_Position.BackColor = System.Drawing.Color.FromArgb(244, 244, 238)
                    tb_Hysterese.BackColor = System.Drawing.Color.FromArgb(244, 244, 238)
                Case enum_Art.Analogausgang
                    rb_NC.Visible = False
                    rb_NO.Visible = False
                    lbl_Position.Text = "_Offset_"
                    lbl_Hysterese.Text = "_Spanne_"
                    lbl_Beschriftung_links.TextAlign = System.Drawing.ContentAlignment.MiddleRight
                    lbl_Beschriftung_rechts.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
                    tb_Position.BackColor = System.Drawing.Color.FromArgb(251, 252, 252)
                    tb_Hysterese.BackColor = System.Drawing.Color.FromArgb(251, 252, 252)
            End Select
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' The hysteresis range depends on the kind: 0..255 for a switch point (counted in 1 mm or 10
    ''' mm steps) and 0..10000 for the analog span. The slider and the number field get the same
    ''' maximum because each ValueChanged copies one into the other. A switch point's position
    ''' reaches 1.2 times the sensor's range, as the validity check and the direct window allow.
    ''' </summary>
    Friend Sub Initialisierung_nach_Sensoränderung(ByVal Position_Max As Int32)
        'Position_Max enthält das neue Max. Sensormaß
        Select Case my_Art
            ' Example: a Position_Max of 500 gives slider and field maxima of 600, and 333 gives
            ' 399.6, which CInt rounds to 400.
            Case enum_Art.Schaltpunkt
                tb_Position.Maximum = CInt(Position_Max * 1.2)
                nud_Position.Maximum = tb_Position.Maximum
                tb_Hysterese.Maximum = 255
                nud_Hysterese.Maximum = 255

            ' The analog branch leaves the position maxima at whatever they already hold.
            Case enum_Art.Analogausgang
                tb_Hysterese.Maximum = 10000
                nud_Hysterese.Maximum = 10000

        End Select
    End Sub

    ''' <summary>
    ''' Switch-point overload. A True Schaltpunkt_Öffner_oder_Schließer checks rb_NC and a False one
    ''' checks rb_NO. Changing rb_NO here fires rb_NO_CheckedChanged, which raises
    ''' Schaltpunkt_Öffner_oder_Schließer_geändert.
    ''' </summary>
    Friend Sub Konfiguration_darstellen(ByVal Schaltpunkt_Öffner_oder_Schließer As Boolean, ByVal Position As Short, ByVal Hysterese As Short, ByVal loc_Schaltpunkte_Art As Boolean)
        Schaltpunkte_Art = loc_Schaltpunkte_Art
        rb_NO.Checked = Not Schaltpunkt_Öffner_oder_Schließer
        rb_NC.Checked = Schaltpunkt_Öffner_oder_Schließer
        ' The comparison avoids firing ValueChanged when the value is unchanged. When the value
        ' does change, the handler still raises Position_geändert unless the field's ValueChanger
        ' is Programm, and this method does not set ValueChanger.
        If nud_Position.Value <> Position Then nud_Position.Value = Position
        If nud_Hysterese.Value <> Hysterese Then nud_Hysterese.Value = Hysterese
    End Sub

    ''' <summary>
    ''' Analog overload: Offset goes into the position row and Spanne into the hysteresis row. If
    ''' the checkbox state changes, its handler repaints the picture and raises
    ''' Analogausgang_Steigungsrichtung_geändert.
    ''' </summary>
    Friend Sub Konfiguration_darstellen(ByVal Offset As Short, ByVal Spanne As Short, ByVal Analogausgang_invertiert As Boolean)
        cb_Analogausgang_invertiert.Checked = Analogausgang_invertiert
        If nud_Position.Value <> Offset Then nud_Position.Value = Offset
        If nud_Hysterese.Value <> Spanne Then nud_Hysterese.Value = Spanne
    End Sub

    ''' <summary>
    ''' Only rb_NO is handled, so every change of either radio button that toggles rb_NO ends up
    ''' here. The value reported is Not rb_NO.Checked, so True means rb_NC is the selected mode.
    ''' </summary>
    Private Sub rb_NO_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_NO.CheckedChanged
        If Token = False Then
            Token = True
            pb_graphische_Darstellung.Refresh()
            RaiseEvent Schaltpunkt_Öffner_oder_Schließer_geändert(Not rb_NO.Checked)
            Token = False
        End If
    End Sub

    ''' <summary>
    ''' Repaints before raising so the inverted or non-inverted ramp is already visible when
    ''' listeners react.
    ''' </summary>
    Private Sub cb_Analogausgang_invertiert_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_Analogausgang_invertiert.CheckedChanged
        pb_graphische_Darstellung.Refresh()
        RaiseEvent Analogausgang_Steigungsrichtung_geändert(cb_Analogausgang_invertiert.Checked)
    End Sub


    Private Sub nud_Position_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles nud_Position.DragEnter
        Stop
    End Sub

    Private Sub nud_Position_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles nud_Position.MouseMove

    End Sub

    Private Sub nud_Position_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles nud_Position.DragOver
        Stop
    End Sub

    Private Sub nud_Position_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_Position.Enter

    End Sub

    ''' <summary>
    ''' The field is the source of truth here: it syncs the slider, refreshes both labels, repaints
    ''' the schematic and finally notifies listeners.
    ''' </summary>
    Private Sub nud_Position_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nud_Position.ValueChanged
        ' When the change came from the slider, the slider already holds the value, and writing it
        ' back is skipped. Any other origin copies the field value into the slider.
        If DirectCast(sender, mod_Haupt.NUD).ValueChanger <> mod_Haupt.NUD.enum_NUDValueChanger.Schieberegler Then
            tb_Position.Value = nud_Position.Value
        End If
        lbl_Beschriftung_links.Text = tb_Position.Value.ToString & "mm"
        lbl_Beschriftung_links.Refresh()

        ' The right label depends on the position as well, so it is recomputed here too.
        HystereseBeschriftung()

        pb_graphische_Darstellung.Refresh()
        ' Changes marked as Programm are not reported, so values loaded by code do not echo back
        ' to the listeners.
        If DirectCast(sender, mod_Haupt.NUD).ValueChanger <> mod_Haupt.NUD.enum_NUDValueChanger.Programm Then
            RaiseEvent Position_geändert(tb_Position.Value)
        End If
    End Sub

    ''' <summary>
    ''' Scroll comes from user interaction. Marking the origin before the assignment lets
    ''' nud_Position_ValueChanged skip the write back into the slider. The marker is not reset here
    ''' and keeps Schieberegler until other code changes it.
    ''' </summary>
    Private Sub tb_Position_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_Position.Scroll
        nud_Position.ValueChanger = mod_Haupt.NUD.enum_NUDValueChanger.Schieberegler
        nud_Position.Value = tb_Position.Value
    End Sub

    ''' <summary>
    ''' Same flow as nud_Position_ValueChanged, for the hysteresis or span row.
    ''' </summary>
    Private Sub nud_Hysterese_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nud_Hysterese.ValueChanged
        If DirectCast(sender, mod_Haupt.NUD).ValueChanger <> mod_Haupt.NUD.enum_NUDValueChanger.Schieberegler Then
            tb_Hysterese.Value = nud_Hysterese.Value
        End If

        HystereseBeschriftung()

        pb_graphische_Darstellung.Refresh()
        If DirectCast(sender, mod_Haupt.NUD).ValueChanger <> mod_Haupt.NUD.enum_NUDValueChanger.Programm Then
            RaiseEvent Hysterese_geändert(tb_Hysterese.Value)
        End If
    End Sub

    Private Sub tb_Hysterese_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_Hysterese.Scroll
        nud_Hysterese.ValueChanger = mod_Haupt.NUD.enum_NUDValueChanger.Schieberegler
        nud_Hysterese.Value = tb_Hysterese.Value
    End Sub

    ''' <summary>
    ''' Shows the end point as position plus hysteresis. Because And binds tighter than Or, the
    ''' analog output always adds the span 1:1. A switch point multiplies the hysteresis by 10
    ''' unless Hysterese_Maßeinheit is 0. Example: position 200 and hysteresis 15 give "215mm" with
    ''' unit 0 and "350mm" otherwise.
    ''' </summary>
    Friend Sub HystereseBeschriftung()
        If my_Art = enum_Art.Analogausgang _
        Or my_Art = enum_Art.Schaltpunkt And mod_Haupt.Sensorkonfiguration.Hysterese_Maßeinheit = 0 Then
            lbl_Beschriftung_rechts.Text = (tb_Position.Value + tb_Hysterese.Value).ToString & "mm"
        Else
            lbl_Beschriftung_rechts.Text = (tb_Position.Value + tb_Hysterese.Value * 10).ToString & "mm"
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the right label whenever the unit label text changes, so a switch between 1 mm
    ''' and 10 mm steps updates the shown end point.
    ''' </summary>
    Private Sub lbl_mmBeiHysterese_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_MaßeinheitBeiHysterese.TextChanged
        HystereseBeschriftung()
    End Sub


    ''' <summary>
    ''' Draws in a logical space 286 units wide that is stretched horizontally to Panel2's width.
    ''' Vertically it uses fixed rows: the top line at y 6 and the bottom line at y 62 (6+54+2). The
    ''' measuring range spans x 10 to 264, with the frame ending at 274. The handler also
    ''' repositions the two labels and sets the unit label on the main form.
    ''' </summary>
    Private Sub pb_graphische_Darstellung_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pb_graphische_Darstellung.Paint
        ' Used as a Case label, so that Case GrafikOben means rb_NO.Checked is True.
        Const GrafikOben As Boolean = True

        Dim skalierung As Double
        Dim skalierung_Istwert As Single
        Dim Steigung As Single
        Dim Pos_Wert As Integer
        Dim P1, P2, y1, y2, yP1, yP2, d As Integer
        Dim schriftart As Font

        ' This font is replaced by a smaller one in the switch-point branch. The final Dispose
        ' releases whichever font is current, and it also runs when Sensor is Nothing.
        schriftart = New Font("Arial", 7, FontStyle.Regular, GraphicsUnit.Point, 0)
        If mod_Haupt.Sensor IsNot Nothing Then
            With e.Graphics
                'Rahmen
                Dim Skalierung_X As Single = CType(Me.Panel2.Width / 286, Single)
                ' The saved state is restored in the analog branch before the axis texts are
                ' drawn, so those texts are not stretched.
                Dim gpstateAlt As Drawing2D.GraphicsState = .Save
                .ScaleTransform(Skalierung_X, 1)

                Dim penMesstrecke As New Pen(Color.FromArgb(255, 0, 0, 0), 1)
                penMesstrecke.DashPattern = New Single() {3, 3}
                .DrawLine(penMesstrecke, 10, 6, 10 + 254 + 10, 6)
                .DrawLine(Pens.Black, 10, 0, 10, 6 + 54 + 2)
                .DrawLine(Pens.Black, 0, 6 + 54 + 2, 10 + 254 + 10, 6 + 54 + 2)
                Select Case my_Art
                    Case enum_Art.Schaltpunkt

                        .DrawString("U", schriftart, Brushes.Black, -2, 7)
                        schriftart.Dispose()
                        schriftart = New Font("Arial", 5, FontStyle.Regular, GraphicsUnit.Point, 0)
                        .DrawString("B", schriftart, Brushes.Black, 4, 13)
                        ' The switch-point schematic is not to scale: x 95 always marks the switch
                        ' position and x 180 always marks the hysteresis end, whatever the values
                        ' are.
                        .DrawLine(Pens.Black, 95, 6 + 54 + 2, 95, 6 + 54 + 8)
                        .DrawLine(Pens.Black, 180, 6 + 54 + 2, 180, 6 + 54 + 8)

                        Select Case Schaltpunkte_Art
                            Case False
                                Select Case rb_NO.Checked
                                    ' Closer picture: the low level runs to x 180 and the high
                                    ' level starts at x 95. Together with the two verticals this
                                    ' forms a hysteresis loop. The arrowhead at 180 points up
                                    ' (switching on) and the one at 95 points down (switching
                                    ' off). The opener case mirrors the levels and arrows.
                                    Case False
                                        ' Schließer
                                        'Schaltpunkt
                                        .DrawLine(New Pen(Color.Green, 3), 10, 6 + 54 + 2, 180, 6 + 54 + 2)
                                        'Hysterese
                                        .DrawLine(New Pen(Color.Green, 3), 95, 6, 265, 6)
                                        'Hysterese <-->
                                        .DrawLine(New Pen(Color.Green, 3), 180, 6 + 23, 180 + 6, 6 + 32)
                                        .DrawLine(New Pen(Color.Green, 3), 180, 6 + 23, 180 - 6, 6 + 32)
                                        .DrawLine(New Pen(Color.Green, 3), 95, 6 + 32, 95 + 6, 6 + 23)
                                        .DrawLine(New Pen(Color.Green, 3), 95, 6 + 32, 95 - 6, 6 + 23)
                                    Case GrafikOben
                                        'Öffner
                                        'Schaltpunkt
                                        .DrawLine(New Pen(Color.Green, 3), 10, 6, 180, 6)
                                        'Hysterese
                                        .DrawLine(New Pen(Color.Green, 3), 95, 6 + 54 + 2, 265, 6 + 54 + 2)
                                        'Hysterese <-->
                                        .DrawLine(New Pen(Color.Green, 3), 95, 6 + 23, 95 + 6, 6 + 32)
                                        .DrawLine(New Pen(Color.Green, 3), 95, 6 + 23, 95 - 6, 6 + 32)
                                        .DrawLine(New Pen(Color.Green, 3), 180, 6 + 32, 180 + 6, 6 + 23)
                                        .DrawLine(New Pen(Color.Green, 3), 180, 6 + 32, 180 - 6, 6 + 23)
                                End Select
                                .DrawLine(New Pen(Color.Green, 3), 95, 6 + 54 + 2, 95, 6)
                                .DrawLine(New Pen(Color.Green, 3), 180, 6 + 54 + 2, 180, 6)

                            ' Window picture in blue: one level outside the 95 to 180 window and
                            ' the other level inside it. The opener swaps top and bottom.
                            Case True
                                Select Case rb_NO.Checked
                                    Case False
                                        'Schließer
                                        'Hysterese
                                        .DrawLine(New Pen(Color.Blue, 3), 10, 6, 95, 6)
                                        'Schaltpunkt
                                        .DrawLine(New Pen(Color.Blue, 3), 180, 6, 265, 6)
                                        'zurück zur Hysterese
                                        .DrawLine(New Pen(Color.Blue, 3), 95, 6 + 54 + 2, 180, 6 + 54 + 2)
                                    Case GrafikOben
                                        'Öffner
                                        'Hysterese
                                        .DrawLine(New Pen(Color.Blue, 3), 10, 6 + 54 + 2, 95, 6 + 54 + 2)
                                        'Schaltpunkt
                                        .DrawLine(New Pen(Color.Blue, 3), 180, 6 + 54 + 2, 265, 6 + 54 + 2)
                                        'zurück zur Hysterese
                                        .DrawLine(New Pen(Color.Blue, 3), 95, 6, 180, 6)
                                End Select
                                .DrawLine(New Pen(Color.Blue, 3), 95, 6, 95, 6 + 54 + 2)
                                .DrawLine(New Pen(Color.Blue, 3), 180, 6, 180, 6 + 54 + 2)

                        End Select

                        'Istwert im Sensor-Modus
                        P1 = tb_Position.Value
                        ' P1 and P2 are the real positions in mm that belong to x 95 and x 180,
                        ' using the same unit rule as HystereseBeschriftung.
                        If mod_Haupt.Sensorkonfiguration.Hysterese_Maßeinheit = 0 Then
                            P2 = tb_Position.Value + tb_Hysterese.Value
                        Else
                            P2 = tb_Position.Value + tb_Hysterese.Value * 10
                        End If

                        ' A zero or negative distance would divide by zero in the scaling, so the
                        ' live marker is then left out.
                        If aktuelle_Werte_Modus__Wert >= 0 AndAlso P2 - P1 > 0 Then
                            ' 85 is the pixel gap between x 95 and x 180. Example: P1 200, P2 215
                            ' and a live value of 210 give 85/15 ≈ 5.67 px per mm, so Pos_Wert is
                            ' about 57 and the marker is drawn at x 152.
                            skalierung_Istwert = 85 / (P2 - P1)
                            Pos_Wert = skalierung_Istwert * (CDbl(aktuelle_Werte_Modus__Wert) - CDbl(P1))
                            ' Keeps the marker between x 10 and x 275, roughly inside the frame.
                            If Pos_Wert > -85 And Pos_Wert < 180 Then
                                .DrawLine(New Pen(Color.Yellow, 3), 95 + Pos_Wert, 6 + 54 + 2, 95 + Pos_Wert, 6)
                            End If
                        End If

                        ' Centres the labels under x 95 and x 180, converted to control pixels
                        ' with the same horizontal factor.
                        Me.lbl_Beschriftung_links.Left = CType(95 * Skalierung_X - Me.lbl_Beschriftung_links.Width / 2, Integer)
                        Me.lbl_Beschriftung_rechts.Left = CType(180 * Skalierung_X - Me.lbl_Beschriftung_rechts.Width / 2, Integer)

                    Case enum_Art.Analogausgang
                        '###################################
                        '#### A N A L O G A U S G A N G ####
                        '###################################
                        If mod_Haupt.Sensor IsNot Nothing Then
                            ' Pixels per mm over the 254-unit range. Example: a MaxRange of 500
                            ' gives 0.508.
                            skalierung = 254 / mod_Haupt.Sensor.MaxRange
                            ' Messtrecke
                            .FillRectangle(Brushes.Brown, 10, 6, CType(mod_Haupt.Sensor.MinRange * skalierung, Integer), 56)
                            .FillRectangle(Brushes.Brown, 10 + CType(mod_Haupt.Sensor.MaxRange * skalierung, Integer), 6, 10 + 254 + 10 - (10 + CType(mod_Haupt.Sensor.MaxRange * skalierung, Integer)), 56)

                            'Offset für Positionen (Start), Punkte entsprechend der gewünschten Hysterese
                            .DrawLine(penMesstrecke, Math.Min(CType(10 + tb_Position.Value * skalierung, Integer), 10 + 254 + 10), 0, Math.Min(CType(10 + tb_Position.Value * skalierung, Integer), 10 + 254 + 10), 6 + 54 + 8)
                            .DrawLine(penMesstrecke, Math.Min(CType(10 + (tb_Position.Value + tb_Hysterese.Value) * skalierung, Integer), 10 + 254 + 10), 0, Math.Min(CType(10 + (tb_Position.Value + tb_Hysterese.Value) * skalierung, Integer), 10 + 254 + 10), 6 + 54 + 8)

                            'Istwert im Sensor-Modus
                            If aktuelle_Werte_Modus__Wert >= 0 Then
                                ' The live marker uses the same mm-to-pixel scale, starting at x
                                ' 10, without clamping.
                                Pos_Wert = aktuelle_Werte_Modus__Wert * (254 / mod_Haupt.Sensor.MaxRange)
                                .DrawLine(New Pen(Color.Yellow, 3), 10 + Pos_Wert, 6 + 54 + 2, 10 + Pos_Wert, 6)
                            End If


                            ' Linie zwischen Max und Min-Stage
                            Dim penRot As New Pen(Color.Red, 3)
                            ' y1 is the output level at the start of the ramp and y2 the level at
                            ' its end. The non-inverted ramp rises from the bottom line to the top
                            ' line.
                            If Not cb_Analogausgang_invertiert.Checked Then
                                y1 = 6 + 54 + 2
                                y2 = 6
                            Else
                                y1 = 6
                                y2 = 6 + 54 + 2
                            End If

                            ' P1 is taken from the offset and MinRange through Max_aus_Werten and
                            ' then scaled. P2 is taken from the scaled end point and the constant
                            ' 263 (254+10+4+10-15) through Min_aus_Werten. Both are pixel
                            ' positions without the left margin of 10.
                            P1 = mod_Haupt.Max_aus_Werten(tb_Position.Value, mod_Haupt.Sensor.MinRange) * skalierung
                            P2 = mod_Haupt.Min_aus_Werten((tb_Position.Value + tb_Hysterese.Value) * skalierung, 254 + 10 + 4 + 10 - 15)
                            ' A span of 0 would divide by zero in the slope, so the else branch
                            ' draws a vertical step instead.
                            If tb_Hysterese.Value > 0 Then
                                ' Einstellung von P1 und P2 nach Skalarwert 14 ==> 254 entsprechend den Gegebenheiten , wobei schon Offset und Plateau berücksichtigt
                                Steigung = 56 / (tb_Hysterese.Value * skalierung)
                                d = -Steigung * tb_Position.Value * skalierung
                                yP1 = CType(Steigung * P1, Integer) + d
                                yP2 = CType(Steigung * P2, Integer) + d
                                ' Screen y grows downward, so the non-inverted ramp is flipped. In
                                ' the example above yP1 becomes 56 and yP2 becomes 0, which draws
                                ' the ramp from (110, 62) to (166, 6).
                                If Not cb_Analogausgang_invertiert.Checked Then
                                    yP1 = 56 - yP1
                                    yP2 = 56 - yP2
                                End If
                                ' The ramp is drawn only when its end lies beyond MinRange.
                                ' Otherwise the output switches inside the blind zone and only a
                                ' vertical line at MinRange is drawn.
                                If tb_Position.Value + tb_Hysterese.Value > mod_Haupt.Sensor.MinRange Then
                                    ' Skips the ramp when its start pixel lies past 20 plus the
                                    ' scaled MaxRange.
                                    If P1 + 10 <= 20 + CType(mod_Haupt.Sensor.MaxRange * skalierung, Integer) Then
                                        If cb_Analogausgang_invertiert.Checked Then
                                            ' Math.Min keeps the ramp ends from running past the
                                            ' end level in the inverted case and the start level
                                            ' otherwise.
                                            .DrawLine(penRot, P1 + 10, Math.Min(y2, yP1 + 6), P2 + 10, Math.Min(y2, yP2 + 6))
                                        Else
                                            .DrawLine(penRot, P1 + 10, Math.Min(y1, yP1 + 6), P2 + 10, Math.Min(y1, yP2 + 6))
                                        End If

                                        ' senkrechter Strich an Position bei Öffner
                                        .DrawLine(penRot, P1 + 10, y1, P1 + 10, yP1 + 6)
                                    End If
                                Else

                                    ' senkrechter Strich an Gerade bei Hysterese negativer Sollanzeige
                                    .DrawLine(penRot, CType(mod_Haupt.Sensor.MinRange * skalierung + 10, Integer), 6, CType(mod_Haupt.Sensor.MinRange * skalierung + 10, Integer), 6 + 54 + 2)
                                End If

                                ' waagrechter Linie gleich der Höhe y2 von der Hysteresespitze bis zur Position der Hysteresebeginnmarkierung
                                .DrawLine(penRot, 10 + 254 + 10, y2, Math.Max(Math.Min(CType(10 + (tb_Position.Value + tb_Hysterese.Value) * skalierung, Integer), 10 + 254 + 10), CType(mod_Haupt.Sensor.MinRange * skalierung + 10, Integer)), y2)
                            Else
                                ' waagrechter Linie gleich der Höhe y2 von der Hysteresespitze bis zur Position der Hysteresebeginnmarkierung
                                .DrawLine(penRot, 10 + 254 + 10, y2, Math.Max(Math.Min(CType(10 + (tb_Position.Value + tb_Hysterese.Value) * skalierung, Integer), 10 + 254 + 10), CType(mod_Haupt.Sensor.MinRange * skalierung + 10, Integer)), y2)
                                ' With a zero span the output steps at the offset. The vertical
                                ' line is drawn only while P1 lies left of 263.
                                If P1 < 254 + 10 + 4 + 10 - 15 Then
                                    'senkrechte Ist-Wertlinie
                                    .DrawLine(penRot, P1 + 10, 6, P1 + 10, 6 + 54 + 2)
                                End If
                            End If

                            ' Skalenmass bei Maximum
                            .DrawLine(penRot, 10, y1, Math.Min(P1 + 10, 20 + CType(mod_Haupt.Sensor.MaxRange * skalierung, Integer)), y1)

                            ' Labels
                            Pos_Wert = CType(pb_graphische_Darstellung.Left + CType(10 + tb_Position.Value * skalierung, Integer) * Skalierung_X - lbl_Beschriftung_links.Width, Integer) + 2
                            P1 = mod_Haupt.Max_aus_Werten(Pos_Wert, -5)
                            P1 = mod_Haupt.Min_aus_Werten(P1, 220 * Skalierung_X)

                            ' With no span there is no end marker, so the right label is moved to
                            ' -200 and is out of view.
                            If tb_Hysterese.Value > 0 Then
                                Pos_Wert = CType(pb_graphische_Darstellung.Left + CType(10 + (tb_Position.Value + tb_Hysterese.Value) * skalierung, Integer) * Skalierung_X, Integer) + 2
                                P2 = mod_Haupt.Min_aus_Werten(Pos_Wert, pb_graphische_Darstellung.Right - lbl_Beschriftung_rechts.Width) - 2
                                P2 = mod_Haupt.Max_aus_Werten(P2, 21 * Skalierung_X)
                            Else
                                P2 = -200
                            End If

                            lbl_Beschriftung_links.Left = P1
                            lbl_Beschriftung_links.Refresh()
                            lbl_Beschriftung_rechts.Left = P2
                            lbl_Beschriftung_rechts.Refresh()
                        End If

                        Dim loc_Maßeinheit As String
                        ' A value of 1 is shown as volts and any other value as milliamps. The
                        ' unit appears on the main form, not in this control.
                        If mod_Haupt.Sensor.Analogausgang_Spannung_oder_Strom = 1 Then
                            loc_Maßeinheit = "V"
                        Else
                            loc_Maßeinheit = "mA"
                        End If
                        frm_Hauptformular.lbl_V_oder_mA_auf_Analogausgang.Text = loc_Maßeinheit
                        ' Drops the horizontal stretch so the axis texts below are placed at fixed
                        ' pixel positions.
                        .Restore(gpstateAlt)
                        ' waagrechter Beschriftungsstrich
                        .DrawString("0", schriftart, Brushes.Black, 2, 7)
                        ' Draws the numeric value of Analogausgang_Spannung_oder_Strom as text in
                        ' the top-left corner, next to the "0" drawn just before it.
                        .DrawString(mod_Haupt.Sensor.Analogausgang_Spannung_oder_Strom.ToString, schriftart, Brushes.Black, -3, 7)

                        ' Picks the bottom-left axis value. For sensors where IstNeuer is False it
                        ' depends on lebender_Nullpunkt: without it the label is "0", and with it
                        ' the label is "2" for code 1 and "4" for code 2. For sensors where
                        ' IstNeuer is True, code 1 gives "0" and code 2 gives "4". Any other code
                        ' draws no value.
                        Select Case mod_Haupt.Sensor.IstNeuer
                            Case False
                                Select Case mod_Haupt.Sensorkonfiguration.lebender_Nullpunkt
                                    Case False
                                        .DrawString("0", schriftart, Brushes.Black, 0, 51)
                                    Case True
                                        Select Case mod_Haupt.Sensor.Analogausgang_Spannung_oder_Strom
                                            Case 1
                                                .DrawString("2", schriftart, Brushes.Black, 0, 51)
                                            Case 2
                                                .DrawString("4", schriftart, Brushes.Black, 0, 51)
                                        End Select
                                    Case Else

                                End Select
                            Case True
                                Select Case mod_Haupt.Sensor.Analogausgang_Spannung_oder_Strom
                                    Case 1
                                        .DrawString("0", schriftart, Brushes.Black, 0, 51)
                                    Case 2
                                        .DrawString("4", schriftart, Brushes.Black, 0, 51)
                                End Select
                            Case Else

                        End Select

                End Select

            End With
        End If
        ' Releases the font in use at this point, which is the smaller replacement font after the
        ' switch-point branch.
        schriftart.Dispose()
    End Sub

End Class
