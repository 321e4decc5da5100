''' <summary>
''' Lets the user choose between broadcast and a specific sensor address, and stores the choice in
''' Programmeinstellungen.Sensoradressierung, where 35 marks broadcast. On load, the stored value
''' picks the radio button and, if it isn't 35, fills the numeric box. The numeric box and the
''' one-character text box mirror each other through CHR_CP437 and ASC_CP437.
''' </summary>
Public Class frm_SensoradressierungÄndern

    ''' <summary>
    ''' Keeps the address notice to one showing per dialog instance.
    ''' </summary>
    Private HinweisGezeigt As Boolean

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If rbBroadcast.Checked Then
            Programmeinstellungen.Sensoradressierung = 35
        Else
            ' Text typed in the text box reaches this value only through
            ' tstAdresseAlsZeichen_TextChanged.
            Programmeinstellungen.Sensoradressierung = nudAdresseAlsASCCode.Value
        End If

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frm_SensoradressierungÄndern_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = Sprache(255)
        rbBroadcast.Text = Sprache(256)
        rbAdresse.Text = Sprache(257)
        OK_Button.Text = Sprache(91)
        Cancel_Button.Text = Sprache(92)

        If Programmeinstellungen.Sensoradressierung = 35 Then
            rbBroadcast.Checked = True
        Else
            rbAdresse.Checked = True
            nudAdresseAlsASCCode.Value = Programmeinstellungen.Sensoradressierung
        End If
        nudAdresseAlsASCCode.Enabled = Not rbBroadcast.Checked
        tstAdresseAlsZeichen.Enabled = Not rbBroadcast.Checked
    End Sub

    Private Sub nudAdresseAlsASCCode_ValueChanged(sender As Object, e As EventArgs) Handles nudAdresseAlsASCCode.ValueChanged
        ' The two change handlers feed each other, and the loop stops because writing back an
        ' unchanged value or text raises no further event.
        tstAdresseAlsZeichen.Text = CHR_CP437(nudAdresseAlsASCCode.Value)

    End Sub

    Private Sub tstAdresseAlsZeichen_TextChanged(sender As Object, e As EventArgs) Handles tstAdresseAlsZeichen.TextChanged
        ' If the text is empty or longer than one character, OK is disabled and the numeric box
        ' keeps its last valid value.
        If tstAdresseAlsZeichen.Text.Length = 1 Then
            OK_Button.Enabled = True
            nudAdresseAlsASCCode.Value = ASC_CP437(tstAdresseAlsZeichen.Text.Chars(0))
        Else
            OK_Button.Enabled = False
        End If
    End Sub

    Private Sub rbBroadcast_CheckedChanged(sender As Object, e As EventArgs) Handles rbBroadcast.CheckedChanged
        nudAdresseAlsASCCode.Enabled = Not rbBroadcast.Checked
        tstAdresseAlsZeichen.Enabled = Not rbBroadcast.Checked
        ' Recomputed so that switching away from broadcast applies the one-character rule again.
        OK_Button.Enabled = rbBroadcast.Checked Or tstAdresseAlsZeichen.Text.Length = 1
        If rbAdresse.Checked And HinweisGezeigt = False Then
            MsgBox(Sprache(253), MsgBoxStyle.Information)
            HinweisGezeigt = True
        End If
    End Sub
End Class
