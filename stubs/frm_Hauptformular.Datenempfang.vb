' Stand-in for SerialPort.DataReceived, which Mono never raises: under Mono only, from the form's load on (its
' window handle is made just before Load, which already searches the sensor), a pool-thread timer hands the bytes waiting on sp to sp_DataReceived every 30 ms, one call at a time, as
' Windows raises the event. Compiled into UDSProg as a piece of frm_Hauptformular.
Partial Public Class frm_Hauptformular

    Private tim_DatenempfangMono As Threading.Timer
    Private empf_DatenempfangMonoLäuft As Integer

    Private Sub DatenempfangMonoStarten(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.HandleCreated
        If Type.GetType("Mono.Runtime") IsNot Nothing And tim_DatenempfangMono Is Nothing Then
            tim_DatenempfangMono = New Threading.Timer(AddressOf tim_DatenempfangMono_Tick, Nothing, 30, 30)
        End If
    End Sub

    Private Sub tim_DatenempfangMono_Tick(ByVal state As Object)
        If Threading.Interlocked.Exchange(empf_DatenempfangMonoLäuft, 1) = 1 Then Exit Sub
        Try
            Dim loc_sp As IO.Ports.SerialPort = sp
            If loc_sp IsNot Nothing AndAlso loc_sp.IsOpen AndAlso loc_sp.BytesToRead > 0 Then
                sp_DataReceived(loc_sp, Nothing)
            End If
        Catch ex As Exception
        Finally
            empf_DatenempfangMonoLäuft = 0
        End Try
    End Sub
End Class
