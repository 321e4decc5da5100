''' <summary>
''' Declares the form class without adding any members or event handlers here.
''' </summary>
Public Class frm_BitteWarten

End Class
