Partial Public Class frm_XRechnung
    Inherits System.Windows.Forms.Form

    Public Function XCheck() As Boolean
        Return False
    End Function

    Public Sub subXRechnung_erstellen_neu()
    End Sub

End Class
