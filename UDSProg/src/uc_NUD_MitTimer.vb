''' <summary>
''' Wraps a NumericUpDown so that, while a mouse button is held on it, a timer repeatedly raises
''' WertDurchTimer with the current value and once more on release, while WertGeändert reports every
''' change.
''' </summary>
Public Class uc_NUD_MitTimer

    Private Sub NumericUpDown_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NumericUpDown.MouseDown
        tim_ValueMitTimerChanged.Start()
    End Sub

    Private Sub NumericUpDown_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NumericUpDown.MouseUp
        tim_ValueMitTimerChanged.Stop()
        ' Raising once after stopping delivers the final value even when the button is released
        ' before the first tick.
        RaiseEvent WertDurchTimer(Me.NumericUpDown.Value)
    End Sub

    Private Sub NumericUpDown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown.ValueChanged
        ' Fires for any change, including keyboard input, independent of the timer.
        RaiseEvent WertGeändert(Me.NumericUpDown.Value)
    End Sub

    Private Sub tim_ValueMitTimerChanged_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tim_ValueMitTimerChanged.Tick
        RaiseEvent WertDurchTimer(Me.NumericUpDown.Value)
    End Sub

    Friend Event WertDurchTimer(ByVal Wert As Decimal)
    Friend Event WertGeändert(ByVal Wert As Decimal)

End Class
