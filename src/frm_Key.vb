Public Class frm_Key

    Private Sub btn_OK_Click(sender As Object, e As EventArgs) Handles btn_OK.Click
        fKennwortInName(txtKey.Text)

        If blnXRechnung_Lizenz = True Then
            lbl_Lizenzinfo.Text = "Die Lizenz ist gültig"
        Else
            lbl_Lizenzinfo.Text = "Die Lizenz ist nicht gültig"
        End If

        ' Names need at least three characters, blanks included; a valid key with a shorter name
        ' still gets the failure message.
        If blnXRechnung_Lizenz = True And Len(txt_Benutzername.Text) > 2 And Len(txt_Firma.Text) > 2 Then
            ' Die Lizenz ist OK, die Einstellung wird gespeichert
            subKennwortspeichern(txt_Firma.Text, txt_Benutzername.Text, txtKey.Text)
            MsgBox("Der Lizenzschlüssel ist gültig.")

            ' Das Formular wird ausgeblendet und das Hauptformular wird wieder eingeblendet
            Hide()
            frm_XRechnung.Show()
        Else
            MsgBox("Ungültiges Kennwort. Bitte versuchen Sie es noch einmal!", 0, "Anmeldung")
        End If
    End Sub

    ''' <summary>
    ''' Load runs only before the first display; the dialog is hidden rather than closed, so
    ''' reopening keeps unsaved edits instead of reloading settings.
    ''' </summary>
    Private Sub frm_Key_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Die Daten werden geladen
        txt_Firma.Text = My.Settings.Firma
        txt_Benutzername.Text = My.Settings.Benutzername
        txtKey.Text = My.Settings.Key
    End Sub

    Private Sub btn_Abbrechen_Click(sender As Object, e As EventArgs) Handles btn_Abbrechen.Click

        ' Das Formular wird ausgeblendet und das Hauptformular wird wieder eingeblendet
        Hide()
        frm_XRechnung.Show()

    End Sub

    Private Sub txt_Firma_TextChanged(sender As Object, e As EventArgs) Handles txt_Firma.TextChanged

    End Sub
End Class
