''' <summary>
''' Drives the stock-booking form Lagerbuchung in the order a user would: supplier and location,
''' then article and quantity lines, scanned barcodes or serial numbers and weights, then saving
''' through the navigator's "Speichern" item. Each test then checks lagerlagerbuchung, buchvorgaenge
''' or stored settings. The helpers Oeffnen, Position, Tippen and Speichern are Friend so other test
''' classes can reuse them. Zeile returns the booking row under the binding source's cursor.
''' </summary>
Public Class LagerbuchungTests
    Inherits DatenbankTest

    Public Sub New()
        Db.Stammdaten()
    End Sub

    Friend Shared Sub Speichern(form As AbstractForm)
        ' The item is found by its caption; if no item carries that text, First throws and every
        ' test that saves fails.
        form.ParentBindingNavigator.Items.Cast(Of ToolStripItem)().First(Function(i) i.Text = "Speichern").PerformClick()
    End Sub

    ''' <summary>As a user does: into the supplier box, supplier and location chosen.</summary>
    Friend Shared Function Oeffnen(lieferant As Integer, lagerort As Integer) As Lagerbuchung
        Dim form As New Lagerbuchung
        form.Show()
        ' The supplier box gets focus before the choice is made, matching the user order, so
        ' handlers tied to entering the box have run before the value changes.
        form.LieferantControl1.Focus()
        Ui.Pumpen()
        Ui.Waehlen(form.LieferantControl1, lieferant)
        Ui.Waehlen(form.LagerortControl1, lagerort)
        Return form
    End Function

    ''' <summary>Article, then quantity and Enter, which adds the next line.</summary>
    Friend Shared Sub Position(form As Lagerbuchung, artikel As String, stk As String)
        Ui.Eingeben(form.ArtikelControl1, artikel)
        Tippen(form.StkTextBox, stk)
        ' Enter is raised as a key press on the quantity box, because that key, not the text
        ' change, is what adds the next line.
        Ui.Ausloesen(form.StkTextBox, "OnKeyPress", New KeyPressEventArgs(ChrW(Keys.Enter)))
        Ui.Pumpen()
    End Sub

    Friend Shared Sub Tippen(box As TextBox, text As String)
        box.Focus()
        Ui.Pumpen()
        ' The text is set only after focus has moved and pending events have run, so the box
        ' behaves as if typed into.
        box.Text = text
    End Sub

    <Fact>
    Public Sub ZweiArtikelEinesLieferantenUndOrtesWerdenUnterEinerVorgangsnummerGespeichert()
        Dim knoepfe As String = Nothing
        Ui.Run(Sub()
                   Dim form = Oeffnen(2, 2)
                   ' Both lines share supplier and location, so both expected rows carry
                   ' Vorgangsnummer 1. Their Seriennr values BC-1 and BC-2 are filled in although
                   ' none was typed.
                   Position(form, "1", "3")
                   Position(form, "2", "4")
                   Tippen(form.SerienNrOriginal_TextBox, "")
                   Speichern(form)
                   ' Both buttons are expected to be enabled once saving has succeeded.
                   knoepfe = form.EinbuchenButton.Enabled & "/" & form.ProtokollButton.Enabled
               End Sub)

        Assert.Empty(Ui.Dialoge)
        Dim zeilen = Db.Tabelle("select Vorgangstyp, Vorgangsnummer, ArtNr, Stk, Seriennr, EKPreis, LieferantNr, LagerOrt from lagerlagerbuchung order by Id")
        Assert.Equal({"LE|1|1|3|BC-1|12.5|2|2", "LE|1|2|4|BC-2|3|2|2"},
                     zeilen.Rows.Cast(Of DataRow)().Select(Function(r) String.Join("|", r.ItemArray)))
        Assert.Equal("True/True", knoepfe)
    End Sub
    ''' <summary>
    ''' Casting Current throws when the binding source has no current row, so callers need an
    ''' article line to exist.
    ''' </summary>
    Private Shared Function Zeile(form As Lagerbuchung) As dsLager.lagerlagerbuchungRow
        Return CType(form.LagerlagerbuchungBindingSource.Current, DataRowView).Row
    End Function

    <Fact>
    Public Sub AusgangBekommtEineNeueNummerSeinesTyps()
        ' The existing 'LE' number 7 must not affect the outgoing booking: the 'LA' booking starts
        ' at 1 because numbers are counted per type. The final count of 2 is one new LA row plus
        ' the untouched LE row.
        Db.Exec("insert into buchvorgaenge (Typ, Nummer) values ('LE', 7)")
        Ui.Run(Sub()
                   Dim form As New Lagerbuchung
                   form.Show()
                   form.AusgangRadioButton.PerformClick()
                   form.LieferantControl1.Focus()
                   Ui.Pumpen()
                   Ui.Waehlen(form.LieferantControl1, 1)
                   Position(form, "1", "2")
                   Speichern(form)
               End Sub)

        Assert.Equal("LA|1", String.Join("|", Db.Tabelle("select Vorgangstyp, Vorgangsnummer from lagerlagerbuchung").Rows(0).ItemArray))
        Assert.Equal(2L, Db.Exec("select count(*) from buchvorgaenge where Typ='LA' and Nummer=1") + Db.Exec("select count(*) from buchvorgaenge where Typ='LE'"))
    End Sub

    <Fact>
    Public Sub ArtikeleingabeErstNachWahlDesLieferanten()
        Dim vorher As String = Nothing, nachher As String = Nothing
        Ui.Run(Sub()
                   Dim form As New Lagerbuchung
                   form.Show()
                   ' Five states are joined into one string. Before a supplier is chosen, article
                   ' entry and the table are disabled and the hint is visible; afterwards they are
                   ' enabled and the hint hidden, while both buttons stay disabled until a save.
                   Dim zustand = Function() String.Join("/", form.ArtikelControl1.Enabled, form.TableLayoutPanel1.Enabled, form.LabelHintLieferant.Visible,
                                                        form.EinbuchenButton.Enabled, form.ProtokollButton.Enabled)
                   vorher = zustand()
                   form.LieferantControl1.Focus()
                   Ui.Pumpen()
                   Ui.Waehlen(form.LieferantControl1, 1)
                   nachher = zustand()
               End Sub)

        Assert.Equal("False/False/True/False/False", vorher)
        Assert.Equal("True/True/False/False/False", nachher)
    End Sub

    <Fact>
    Public Sub GescannterBarcodeOderSeriennummerFindetDenArtikel()
        ' A stock row with this serial number for article 2 lets the later lookup by serial find
        ' the article.
        Db.Exec("insert into lager (Vorgangstyp, Vorgangsnummer, ArtNr, Stk, Seriennr) values ('LE', 1, 2, 1, 'LB00000042')")
        Dim ergebnisse As New List(Of String)
        Ui.Run(Sub()
                   Dim form = Oeffnen(1, 1)
                   Ui.Eingeben(form.ArtikelControl1, "BC-2")
                   ergebnisse.Add(Zeile(form).ArtNr & " " & Zeile(form).Seriennr)
                   form.ButtonPositionEinfuegen.PerformClick()
                   Tippen(form.SerienNrOriginal_TextBox, "9001")
                   ' After a key other than Enter the article stays 0 and barcode printing stays
                   ' off; the Enter that follows resolves the text to article 1 and turns
                   ' cbDruckeBarcode on.
                   Ui.Ausloesen(form.SerienNrOriginal_TextBox, "OnKeyUp", New KeyEventArgs(Keys.D1))
                   ergebnisse.Add(form.ArtikelControl1.ArtNr & " " & form.cbDruckeBarcode.Checked)
                   Ui.Ausloesen(form.SerienNrOriginal_TextBox, "OnKeyUp", New KeyEventArgs(Keys.Enter))
                   ergebnisse.Add(Zeile(form).ArtNr & " " & form.ArtikelControl1.ArtNr & " " & form.cbDruckeBarcode.Checked)
                   ' With this setting off, an ordinary key is enough: D2 resolves the serial
                   ' through the stock row inserted above to article 2.
                   SetVarValue(Variablen.BARCODE_SCANNER_SENDS_RUTURN, False)
                   form.ButtonPositionEinfuegen.PerformClick()
                   Tippen(form.SerienNrOriginal_TextBox, "LB00000042")
                   Ui.Ausloesen(form.SerienNrOriginal_TextBox, "OnKeyUp", New KeyEventArgs(Keys.D2))
                   ergebnisse.Add(Zeile(form).ArtNr & " " & form.ArtikelControl1.ArtNr)
               End Sub)

        Assert.Empty(Ui.Dialoge)
        Assert.Equal({"2 BC-2", "0 False", "1 1 True", "2 2"}, ergebnisse)
    End Sub

    <Fact>
    Public Sub NettogewichtSetztTaraAlsBruttoMinusNetto()
        Dim tara As String = Nothing, zeilenTara As Double
        Ui.Run(Sub()
                   Dim form = Oeffnen(1, 1)
                   Ui.Eingeben(form.ArtikelControl1, "1")
                   ' Tara is expected once the net weight is entered: 12.5 − 10 = 2.5, both in the
                   ' text box and in the row's GewichtTara.
                   Tippen(form.GewichtBrutto_TextBox, "12.5")
                   Tippen(form.GewichtNetto_TextBox, "10")
                   tara = form.GewichtTarra_TextBox.Text
                   zeilenTara = Zeile(form).GewichtTara
               End Sub)

        Assert.Empty(Ui.Dialoge)
        Assert.Equal("2.5", tara)
        Assert.Equal(2.5, zeilenTara)
    End Sub

    <Fact>
    Public Sub BarcodeWahlDesBenutzersWirdGespeichertUndBeimOeffnenWiederhergestellt()
        Dim wieder As Boolean
        Ui.Run(Sub()
                   Dim form As New Lagerbuchung
                   form.Show()
                   ' Raising OnClick toggles the box on. The choice is expected as "True" in
                   ' LAGER_BARCODES_DRUCKEN and restored on the next form.
                   Ui.Ausloesen(form.cbDruckeBarcode, "OnClick", EventArgs.Empty)
                   form.Close()
                   Dim neu As New Lagerbuchung
                   neu.Show()
                   wieder = neu.cbDruckeBarcode.Checked
               End Sub)

        Assert.Equal("True", VarValue("LAGER_BARCODES_DRUCKEN"))
        Assert.True(wieder)
    End Sub

    <Fact>
    Public Sub ArtikelMitSeriennummerpflichtSchaltetBarcodesMitHinweisEin()
        ' Article 2 now requires a serial number. Choosing it turns barcode printing on and shows
        ' one notice, but unlike a user click it does not store LAGER_BARCODES_DRUCKEN.
        Db.Exec("update grartikel set Seriennummer=1 where ArtNr=2")
        Dim gedruckt As Boolean
        Ui.Run(Sub()
                   Dim form = Oeffnen(1, 1)
                   Ui.Eingeben(form.ArtikelControl1, "2")
                   gedruckt = form.cbDruckeBarcode.Checked
               End Sub)

        Assert.Contains("benötigt eine Seriennummer", Assert.Single(Ui.Dialoge))
        Assert.True(gedruckt)
        Assert.False(ExistsVarValue("LAGER_BARCODES_DRUCKEN"))
    End Sub

    <Fact>
    Public Sub NeuerArtikelErscheintInDerArtikellisteDerEanSpalte()
        Dim liste As String = Nothing, artNr As Integer
        Ui.Antwort = "Schraube"
        Ui.Run(Sub()
                   Dim form = Oeffnen(1, 1)
                   ' The article control's "+" button is found by its caption; the new article is
                   ' expected as ArtNr 3 and must already appear in the form's grArtikelliste
                   ' under the name "Schraube".
                   Ui.Alle(form.ArtikelControl1).OfType(Of Button)().First(Function(b) b.Text = "+").PerformClick()
                   artNr = Zeile(form).ArtNr
                   liste = form.DsArtikel.grArtikelliste.Select("ArtNr=" & artNr)(0)("EANBezeichung")
               End Sub)

        Assert.Equal(3, artNr)
        Assert.Equal("Schraube", liste)
    End Sub
End Class
