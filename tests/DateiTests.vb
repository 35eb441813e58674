''' <summary>
''' Checks that the form's data survives a round trip through a file and that New clears it.
''' Ausgefüllt fills seller, buyer, IBAN, number, date, two positions, a 50,00 advance payment and
''' an attachment. After New every field shows its placeholder again, the grid has one empty row and
''' the defaults return. After subEingaben_laden the test calls subUStSätze2_ermitteln and then
''' subGrid2_addieren to rebuild rate groups and totals: 38,00 + 2,10 tax on 230,00 net gives
''' 270,10, and less 50 that is 220,10. Base-data files restore only the seller fields and leave
''' invoice and buyer fields as they are.
''' </summary>
Public Class DateiTests

    Private Shared Function Ausgefüllt() As XRechnung.frm_XRechnung
        Dim frm = NeuesFormular()
        Eingeben(frm.txt_BT_27, "Muster GmbH")
        Eingeben(frm.txt_BT_35, "Hauptstraße 1")
        Eingeben(frm.txt_BT_84, "DE02120300000000202051")
        Eingeben(frm.txt_BT_44, "Kunde AG")
        Eingeben(frm.txt_BT_01, "R-2025-001")
        Eingeben(frm.txt_BT_02, "05.03.2025")
        frm.cmb_BT_3.SelectedIndex = 0
        frm.cmb_BT_20.SelectedIndex = 9
        Position(frm, 0, "Beratung", "2", "h - Stunde(n)", "100", "0,19")
        Position(frm, 1, "Buch", "3", "Stk - Stück", "10", "0,07")
        Eingeben(frm.txt_BT_113, "50")
        frm.subAnlage_übernehmen("/tmp/Anlage.pdf")
        Return frm
    End Function

    <Fact>
    Public Sub Speichern_Neu_und_Öffnen_bringen_alles_zurück()
        Dim frm = Ausgefüllt()
        Dim strDatei = Path.GetTempFileName()
        frm.subEingaben_speichern(strDatei)

        frm.NeuToolStripButton.PerformClick()
        Assert.Equal("BT-27 Registername des leistenden Unternehmens", frm.txt_BT_27.Text)
        Assert.Equal("BT-02 Rechnungsdatum", frm.txt_BT_02.Text)
        Assert.Equal("BT-113 Abschlagszahlungen Brutto", frm.txt_BT_113.Text)
        Assert.Equal("", frm.txt_Pfad_Anlage.Text)
        Assert.Equal("0,00", frm.txt_BT_112.Text)
        Assert.Equal(1, frm.Grid_Details2.Rows.Count)
        Assert.Equal(1, frm.cmb_BT_3.SelectedIndex)
        Assert.Equal("sofort ohne Abzug", frm.cmb_BT_20.Tag)
        Assert.Equal(Color.LightGreen, frm.txt_BT_01.BackColor)

        frm.subEingaben_laden(strDatei)
        frm.subUStSätze2_ermitteln()
        frm.subGrid2_addieren()
        Assert.Equal("Muster GmbH", frm.txt_BT_27.Text)
        Assert.Equal("DE02120300000000202051", frm.txt_BT_84.Text)
        Assert.Equal("05.03.2025", frm.txt_BT_02.Text)
        Assert.Equal(0, frm.cmb_BT_3.SelectedIndex)
        Assert.Equal(9, frm.cmb_BT_20.SelectedIndex)
        Assert.StartsWith("#SKONTO#TAGE=10#", frm.cmb_BT_20.Tag)
        Assert.Equal("Anlage.pdf", frm.txt_Dateiname.Text)
        Assert.Equal(3, frm.Grid_Details2.Rows.Count)
        Assert.Equal("Buch", frm.Grid_Details2.Rows(1).Cells(0).Value)
        Assert.Equal("Stk - Stück", frm.Grid_Details2.Rows(1).Cells(2).Value)
        Assert.Equal("C62", frm.Grid_Details2.Rows(1).Cells(8).Value)
        Assert.Equal("7,00%", frm.Grid_Summen2.Rows(1).Cells(0).Value)
        Assert.Equal("30,00", frm.Grid_Summen2.Rows(1).Cells(1).Value)
        Assert.Equal("270,10", frm.txt_BT_112.Text)
        Assert.Equal("220,10", frm.txt_BT_115.Text)
        File.Delete(strDatei)
    End Sub

    <Fact>
    Public Sub Grunddaten_des_Verkäufers_kommen_zurück_und_lassen_den_Rest_stehen()
        Dim frm = Ausgefüllt()
        Dim strDatei = Path.GetTempFileName()
        frm.subGrunddaten_speichern(strDatei)
        frm.NeuToolStripButton.PerformClick()
        Eingeben(frm.txt_BT_01, "R-2")
        Eingeben(frm.txt_BT_35, "Nebenweg 2")

        frm.subGrunddaten_laden(strDatei)
        Assert.Equal("Muster GmbH", frm.txt_BT_27.Text)
        Assert.Equal("Hauptstraße 1", frm.txt_BT_35.Text)
        Assert.Equal("DE02120300000000202051", frm.txt_BT_84.Text)
        Assert.Equal("BT-85 Kontoinhaber", frm.txt_BT_85.Text)
        Assert.Equal("R-2", frm.txt_BT_01.Text)
        Assert.Equal("BT-44 Registername des Rechnungsempfängers ", frm.txt_BT_44.Text)
        File.Delete(strDatei)
    End Sub

    <Fact>
    Public Sub Anlage_zeigt_Pfad_und_Namen_und_entfernen_leert_beide()
        Dim frm = NeuesFormular()
        frm.TabControl1.SelectedTab = frm.TabPage7
        frm.subAnlage_übernehmen("/tmp/Belege/Rechnung.pdf")
        Assert.Equal("/tmp/Belege/Rechnung.pdf", frm.txt_Pfad_Anlage.Text)
        Assert.Equal("Rechnung.pdf", frm.txt_Dateiname.Text)
        frm.txt_Anlage_löschen.PerformClick()
        Assert.Equal("", frm.txt_Pfad_Anlage.Text)
        Assert.Equal("", frm.txt_Dateiname.Text)
    End Sub

End Class
