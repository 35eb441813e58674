Imports XRechnung.mod_XRechnung

Public Class BerechnungTests

    <Fact>
    Public Sub Positionen_ergeben_Beträge_Steuerzeilen_und_Summen()
        Dim frm = NeuesFormular()
        ' The VAT rate is entered as the fraction 0,19 and shown as 19,00%, and the unit text is
        ' turned into its code, HUR for hours and C62 for pieces.
        Position(frm, 0, "Beratung", "2", "h - Stunde(n)", "100", "0,19")
        Position(frm, 1, "Buch", "3", "Stk - Stück", "10,5", "0,07")
        With frm.Grid_Details2.Rows(0)
            Assert.Equal("2,0000", .Cells(1).Value)
            Assert.Equal("19,00%", .Cells(4).Value)
            ' 2 × 100 gives 200,00 net, 19 % of that is 38,00 tax, and together they make 238,00
            ' gross.
            Assert.Equal("200,00", .Cells(5).Value)
            Assert.Equal("38,00", .Cells(6).Value)
            Assert.Equal("238,00", .Cells(7).Value)
            Assert.Equal("HUR", .Cells(8).Value)
        End With
        Assert.Equal("C62", frm.Grid_Details2.Rows(1).Cells(8).Value)
        ' 3 × 10,5 = 31,50 net, and 7 % of that is 2,205, which Rund rounds away from zero to
        ' 2,21.
        Assert.Equal("2,21", frm.Grid_Details2.Rows(1).Cells(6).Value)
        ' Grid_Summen2 holds one row per VAT rate, here 19 % before 7 %, with the net sum in
        ' column 1 and the tax in column 2.
        Assert.Equal("19,00%", frm.Grid_Summen2.Rows(0).Cells(0).Value)
        Assert.Equal("200,00", frm.Grid_Summen2.Rows(0).Cells(1).Value)
        Assert.Equal("7,00%", frm.Grid_Summen2.Rows(1).Cells(0).Value)
        Assert.Equal("2,21", frm.Grid_Summen2.Rows(1).Cells(2).Value)
        ' 231,50 is 200,00 + 31,50 and 40,21 is 38,00 + 2,21; with no advance payment the amount
        ' due equals the gross total 271,71.
        Assert.Equal("231,50", frm.lbl_Netto_2.Text)
        Assert.Equal("40,21", frm.txt_BT_110.Text)
        Assert.Equal("271,71", frm.txt_BT_112.Text)
        Assert.Equal("271,71", frm.txt_BT_115.Text)

        ' Removing a row recomputes the rate groups and totals, so the 7 % group moves to index 0
        ' and the gross becomes 31,50 + 2,21 = 33,71.
        frm.Grid_Details2.Rows.RemoveAt(0)
        Assert.Equal("7,00%", frm.Grid_Summen2.Rows(0).Cells(0).Value)
        Assert.Equal("31,50", frm.txt_BT_109.Text)
        Assert.Equal("33,71", frm.lbl_Brutto_2.Text)
    End Sub

    <Fact>
    Public Sub Keine_Zahl_in_Menge_wird_abgelehnt()
        Dim frm = NeuesFormular()
        ' A quantity that is not a number raises exactly one message, and the cell is emptied
        ' rather than left holding the text.
        Dim lstTexte = Meldungen(Sub() Zelle(frm, 0, 1, "zwei"))
        Assert.Equal("Es sind hier nur Zahleneinträge erlaubt.", Assert.Single(lstTexte))
        Assert.Equal("", frm.Grid_Details2.Rows(0).Cells(1).Value)
    End Sub

    <Fact>
    Public Sub Nachlass_und_Abschlag_ergeben_den_Zahlbetrag()
        Dim frm = NeuesFormular()
        Position(frm, 0, "Beratung", "1", "h - Stunde(n)", "1000", "0,19")
        ' An allowance is entered as a negative net amount; at 19 % it yields -19,00 tax and
        ' -119,00 gross, so 1.190,00 - 119,00 = 1.071,00.
        Eingeben(frm.txt_BT_136_Netto, "-100")
        Eingeben(frm.txt_BT_136_USt_Satz, "0,19")
        Assert.Equal("19,00%", frm.txt_BT_136_USt_Satz.Text)
        Assert.Equal("-100,00", frm.txt_BT_136_Netto.Text)
        Assert.Equal("-19,00", frm.txt_BT_136_USt.Text)
        Assert.Equal("-119,00", frm.txt_BT_136_Brutto.Text)
        Assert.Equal("1.071,00", frm.txt_Brutto_nach_Zuschlag.Text)
        ' The advance payment is taken from the gross after allowances: 1.071,00 - 500,00 =
        ' 571,00.
        Eingeben(frm.txt_BT_113, "500")
        Assert.Equal("500,00", frm.txt_BT_113.Text)
        Assert.Equal("571,00", frm.txt_BT_115.Text)
    End Sub

    <Fact>
    Public Sub Abschlag_ohne_Zahl_lässt_Platzhalter_und_Zahlbetrag_stehen()
        Dim frm = NeuesFormular()
        Position(frm, 0, "Beratung", "1", "h - Stunde(n)", "1000", "0,19")
        ' Leaving the field with its placeholder keeps the placeholder, and fBetrag counts it as
        ' 0, so the amount due stays 1.190,00.
        Auslösen(frm.txt_BT_113, "OnLeave", EventArgs.Empty)
        Assert.Equal("BT-113 Abschlagszahlungen Brutto", frm.txt_BT_113.Text)
        Assert.Equal("1.190,00", frm.txt_BT_115.Text)
    End Sub

    <Fact>
    Public Sub Satz_des_Nachlasses_muss_ein_Satz_der_Positionen_sein()
        Dim frm = NeuesFormular()
        Position(frm, 0, "Beratung", "1", "h - Stunde(n)", "1000", "0,19")
        Eingeben(frm.txt_BT_136_Netto, "-100")
        ' Only 19 % occurs among the positions, so 7 % is refused with one message and the field
        ' falls back to its placeholder.
        Dim lstTexte = Meldungen(Sub() Eingeben(frm.txt_BT_136_USt_Satz, "7%"))
        Assert.Single(lstTexte)
        Assert.Equal("USt-Satz", frm.txt_BT_136_USt_Satz.Text)
    End Sub

    <Fact>
    Public Sub zahl_liest_Zahlen_der_Kultur_und_lässt_Text_stehen()
        ' These values assume a culture with a decimal comma and period grouping; a non-number
        ' such as Netto comes back as the same string.
        Assert.Equal(1234.5, zahl("1.234,50"))
        Assert.Equal(2.5, zahl(2.5))
        Assert.Equal(0.0, zahl(Nothing))
        Assert.Equal(0.0, zahl(""))
        Assert.Equal("Netto", zahl("Netto"))
    End Sub

    <Fact>
    Public Sub ProzentZahl_teilt_durch_hundert()
        Assert.Equal(0.19F, ProzentZahl("19,00%"))
        Assert.Equal(0.19F, ProzentZahl("19%"))
        ' Without a percent sign the value is still divided by 100, so 0,19 gives 0,0019, unlike
        ' the grid's rate column, which reads 0,19 as 19 %.
        Assert.Equal(0.0019F, ProzentZahl("0,19"))
        Assert.Equal(0.0F, ProzentZahl(Nothing))
    End Sub

    <Fact>
    Public Sub Rund_rundet_auf_Cent_von_null_weg()
        Assert.Equal(1.01, Rund(1.005))
        ' Midpoints go away from zero in both directions, 0,125 to 0,13 and -0,125 to -0,13, where
        ' rounding to even would give 0,12.
        Assert.Equal(0.13, Rund(0.125))
        Assert.Equal(-0.13, Rund(-0.125))
        Assert.Equal(2.34, Rund(2.344))
    End Sub

End Class
