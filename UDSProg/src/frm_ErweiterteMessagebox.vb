' On load, widens the form to fit the wider of its flow panel and label, centers it on the screen,
' and then centers the panel inside it.
Imports System
Imports System.Windows.Forms

Public Class frm_ErweiterteMessagebox

    Private Sub frm_ErweiterteMessagebox_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        Me.Width = Math.Max(Me.FlowLayoutPanel1.Width + 13, Me.Label1.Width + 24)
        Me.Left = CType((My.Computer.Screen.Bounds.Width - Me.Width) / 2, Int32)
        Me.Top = CType((My.Computer.Screen.Bounds.Height - Me.Height) / 2, Int32)
        ' Example: form width 300 and panel width 200 give (300 - 200 - 7) / 2 = 46.5, which CType
        ' rounds to even, giving 46.
        Me.FlowLayoutPanel1.Left = CType(((Me.Width - Me.FlowLayoutPanel1.Width) - 7) / 2, Int32)
    End Sub
End Class
