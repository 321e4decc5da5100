' Lets the user pick a sensor from a list box of the names in SensornenamenEingestellterAnwender,
' leaving out "-" entries, so a row in the list box and a position in that name list can differ.
' Initialisierung must run before the dialog is shown. Each selection change, including the one
' Initialisierung makes, converts the row back to a name-list position in AusgewählterSensor.
Imports UDSProg.mod_Haupt
Public Class frm_Sensor_Wählen
    ''' <summary>
    ''' This is a position in SensornenamenEingestellterAnwender, not a list-box row, and it is
    ''' rewritten on every selection change.
    ''' </summary>
    Friend AusgewählterSensor As Integer

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Friend Sub Initialisierung()
        Sprache_zuweisen()
        lb_Sensoren.Items.Clear()
        For Each Sensor As String In SensornenamenEingestellterAnwender.ToArray
            If Sensor <> "-" Then
                Me.lb_Sensoren.Items.Add(Sensor)
            End If
        Next
        ' -1 means no sensor is set, so the saved "Sensor" entry is used; the first item is the
        ' fallback, also for a number beyond the sensor list.
        If Programmeinstellungen.Sensorkennzahl = -1 Then   'es wurde noch kein Sensor initialisiert -> Initialisierung aus Konfig-Datei lesen  
            Dim SensorNummer As String = cls_Programmeinstellungen.Einstellung_laden("Sensor")
            If SensorNummer IsNot Nothing AndAlso ist_Text_eine_Dezimalzahl(SensorNummer) AndAlso CInt(SensorNummer) < SensornenamenEingestellterAnwender.Count Then
                ' SensorNummer is a String here and is converted implicitly to the Integer
                ' parameter.
                Me.lb_Sensoren.SelectedIndex = SensorkennzahlInSensorNummerInListeUmwandeln(SensorNummer)
            Else
                Me.lb_Sensoren.SelectedIndex = 0
            End If
        Else
            Me.lb_Sensoren.SelectedIndex = SensorkennzahlInSensorNummerInListeUmwandeln(Programmeinstellungen.Sensorkennzahl)
        End If
    End Sub

    Private Sub Sprache_zuweisen()
        Me.Text = Sprache(81)
        Me.OK_Button.Text = Sprache(91)
    End Sub
    Private Sub lb_Sensoren_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lb_Sensoren.MouseDoubleClick
        ' Setting DialogResult closes the modal dialog with OK, the same way the OK button does.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
    Private Sub lb_Sensoren_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lb_Sensoren.SelectedIndexChanged
        AusgewählterSensor = SensornummerInListeInSensorkennzahlUmwandeln(Me.lb_Sensoren.SelectedIndex)
    End Sub

    ''' <summary>
    ''' The argument is ignored; the selected item's text is matched against the name list from
    ''' index 0. With names {"A","-","B"} the list box holds {"A","B"}, so selecting "B" gives 2,
    ''' and a duplicate name resolves to its first position.
    ''' </summary>
    Private Function SensornummerInListeInSensorkennzahlUmwandeln(ByVal SensornummerInListe As Integer) As Integer
        Dim i As Integer
        Do Until SensornenamenEingestellterAnwender(i) = Me.lb_Sensoren.SelectedItem.ToString
            i += 1
        Loop
        Return i
    End Function

    ''' <summary>
    ''' Returns the first row whose text equals the name at Sensorkennzahl; with no match the
    ''' function ends without Return and yields Integer's default 0, the first row.
    ''' </summary>
    Private Function SensorkennzahlInSensorNummerInListeUmwandeln(ByVal Sensorkennzahl As Integer) As Integer
        For i As Integer = 0 To Me.lb_Sensoren.Items.Count - 1
            If Me.lb_Sensoren.Items.Item(i).ToString = SensornenamenEingestellterAnwender(Sensorkennzahl) Then
                Return i
            End If
        Next
    End Function

End Class
