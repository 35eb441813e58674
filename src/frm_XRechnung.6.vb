Partial Public Class frm_XRechnung
    Inherits System.Windows.Forms.Form

    Public Sub subXR_speichern()
    End Sub

    Public Sub subXR_laden()
    End Sub

    Public Sub subXSpeichern()
    End Sub

    Public Sub subXladen()
    End Sub

    Public Sub subClear()
    End Sub

    Public Sub Anlagenpfad_ermitteln()
    End Sub

End Class
