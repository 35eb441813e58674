''' <summary>
''' Checks how single fields react when they are left. Empty input brings back the field's
''' placeholder, required fields keep their green background, and the currency field falls back to
''' EUR. A date such as 5.3.2025 is rewritten as 05.03.2025, while text that is not a date restores
''' the placeholder. A VAT ID that is not DE followed by nine characters gives one warning but keeps
''' the text; a tax number without DE gives a message and is reset.
''' </summary>
Public Class EingabeTests

    <Fact>
    Public Sub Leeres_Feld_bekommt_seinen_Platzhalter_zurück()
        Dim frm = NeuesFormular()
        Eingeben(frm.txt_BT_27, "")
        Assert.Equal("BT - 27 Registername des leistenden Unternehmens", frm.txt_BT_27.Text)
        Eingeben(frm.txt_BT_01, "")
        Assert.Equal("BT-1 Rechnungsnummer", frm.txt_BT_01.Text)
        Assert.Equal(Color.LightGreen, frm.txt_BT_01.BackColor)
        Eingeben(frm.txt_BT_84, "")
        Assert.Equal("BT-84 Kontonummer IBAN", frm.txt_BT_84.Text)
        Eingeben(frm.txt_BT_05, "")
        Assert.Equal("EUR", frm.txt_BT_05.Text)
    End Sub

    <Fact>
    Public Sub Datum_wird_tt_MM_jjjj_und_kein_Datum_der_Platzhalter()
        Dim frm = NeuesFormular()
        Eingeben(frm.txt_BT_02, "5.3.2025")
        Assert.Equal("05.03.2025", frm.txt_BT_02.Text)
        Eingeben(frm.txt_BT_73, "kein Datum")
        Assert.Equal("BT-73 Abrechnungszeitraum von", frm.txt_BT_73.Text)
    End Sub

    <Fact>
    Public Sub Umsatzsteuer_ID_ohne_DE_und_neun_Zeichen_warnt()
        Dim frm = NeuesFormular()
        Assert.Single(Meldungen(Sub() Eingeben(frm.txt_BT_31, "FR123")))
        Assert.Equal("FR123", frm.txt_BT_31.Text)
        Assert.Empty(Meldungen(Sub() Eingeben(frm.txt_BT_31, "DE123456789")))
        Assert.Single(Meldungen(Sub() Eingeben(frm.txt_BT_48, "DE12")))
    End Sub

    <Fact>
    Public Sub Steuernummer_ohne_DE_wird_zurückgesetzt()
        Dim frm = NeuesFormular()
        Dim lstTexte = Meldungen(Sub() Eingeben(frm.txt_BT_32, "12/345/67890"))
        Assert.Equal("Die Steuernummer muss mit DE beginnen.", Assert.Single(lstTexte))
        Assert.Equal("BT-32 Steuernummer", frm.txt_BT_32.Text)
    End Sub

End Class
