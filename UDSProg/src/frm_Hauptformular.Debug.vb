Imports System.IO.Ports
Imports System
Imports Microsoft.VisualBasic
Imports System.Windows.Forms

Partial Public Class frm_Hauptformular
    Inherits System.Windows.Forms.Form

#Region "Variablendeklarationen für den Debugvorgang"

#End Region

End Class
