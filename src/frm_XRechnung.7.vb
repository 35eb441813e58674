Partial Public Class frm_XRechnung
    Inherits System.Windows.Forms.Form

    Public Sub subDrucken(ByVal e As Printing.PrintPageEventArgs, ByVal intSeite As Integer)
    End Sub

End Class
