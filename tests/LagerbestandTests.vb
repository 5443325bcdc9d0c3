''' <summary>
''' Tests the stock-level form Lagerbestand against fixed stock rows inserted by the constructor:
''' totals per article and location, each filter field, the reservation columns, the inventory
''' report, the row-header double-click and the saved splitter position. Filter results are recorded
''' as "step:article numbers" strings, so one assertion checks the whole sequence in order. Values
''' read from the form are collected inside the lambda and asserted afterwards.
''' </summary>
Public Class LagerbestandTests
    Inherits DatenbankTest

    Public Sub New()
        Db.Stammdaten()
        ' Hammer: 5 in der Halle; Brett: 7 im Keller, davon 3 aus Lagerkosten-freien Eingängen, 2 Lagerkosten.
        Db.Exec("insert into lager (Vorgangstyp, Vorgangsnummer, Datum, ArtNr, Stk, EKPreis, LagerOrt) values " &
                "('LE', 1, now(), 1, 5, 12.5, 1), ('LE', 1, now(), 2, 4, 3, 2), ('LE', 2, now(), 2, 3, 3, 2), ('LK', 3, now(), 2, 0, 2, 2)")
    End Sub

    Private Shared Function Artikel(form As Lagerbestand) As String
        ' Reads only the rows the binding source currently exposes, so after a filter the string
        ' lists just the matching article numbers; when nothing matches it is empty, as in "Preis
        ' bis 9:".
        Return String.Join(",", form.LagerArtikelLagerbestandBindingSource.Cast(Of DataRowView)().Select(Function(r) r("ArtNr")))
    End Function

    <Fact>
    Public Sub ListeZeigtBestandJeArtikelUndOrtUndJedesFilterfeldGrenztEin()
        Dim ergebnisse As New List(Of String), zeilen As DataRow() = Nothing
        Ui.Run(Sub()
                   Dim form As New Lagerbestand
                   form.Show()
                   ' A sorted copy is taken before any filter is applied, so later filtering
                   ' cannot change the rows whose totals are checked afterwards.
                   zeilen = form.DsLager.lagerArtikelLagerbestand.Copy().Select("", "ArtNr")
                   Dim filtern = Sub(schritt As String)
                                     form.FilterButton.PerformClick()
                                     ergebnisse.Add(schritt & ":" & Artikel(form))
                                 End Sub
                   filtern("leer")
                   ' Each field is reset right after its step (location -1, empty text), so every
                   ' step tests one filter field on its own.
                   Ui.Waehlen(form.LagerortControl1, 2) : filtern("Lagerort") : Ui.Waehlen(form.LagerortControl1, -1)
                   Ui.Eingeben(form.ArtikelControl1, "1") : filtern("ArtNr") : Ui.Eingeben(form.ArtikelControl1, "")
                   For Each eingabe In {"900", "Brett", "Schlosser", "gehob"}
                       form.BezeichnungTextBox.Text = eingabe : filtern(eingabe)
                   Next
                   form.BezeichnungTextBox.Text = ""
                   form.ArtikelKategorieControl1.ArtKatNrComboBox.SelectedValue = 2 : filtern("Kategorie")
                   form.ArtikelKategorieControl1.ArtKatNrComboBox.SelectedValue = 0
                   ' A range of 10–30 keeps only article 1 at 12.5. Lowering the upper bound to 9
                   ' while the lower stays at 10 leaves an empty range and no rows.
                   form.PreisVonTextBox.Text = "10" : form.PreisBisTextBox.Text = "30" : filtern("Preis")
                   form.PreisBisTextBox.Text = "9" : filtern("Preis bis 9")
                   ' Switching the thread culture to de-AT makes "8,5" and "20,5" valid decimals;
                   ' the range 8.5–20.5 again keeps only the 12.5 article.
                   Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-AT")
                   form.PreisVonTextBox.Text = "8,5" : form.PreisBisTextBox.Text = "20,5" : filtern("Preis mit Komma")
                   form.PreisVonTextBox.Text = "" : form.PreisBisTextBox.Text = "" : filtern("leer")
               End Sub)

        Assert.Empty(Ui.Dialoge)
        Assert.Equal({"leer:1,2", "Lagerort:2", "ArtNr:1", "900:1,2", "Brett:2", "Schlosser:1", "gehob:2",
                      "Kategorie:2", "Preis:1", "Preis bis 9:", "Preis mit Komma:1", "leer:1,2"}, ergebnisse)
        Assert.Equal({"Halle", "Keller"}, zeilen.Select(Function(r) r("LagerOrt")))
        Assert.Equal({5.0, 7.0}, zeilen.Select(Function(r) CDbl(r("LagerBestand"))))
        Assert.Equal({0.0, 2.0}, zeilen.Select(Function(r) CDbl(r("LagerKosten"))))
        Assert.Equal({62.5, 21.0}, zeilen.Select(Function(r) CDbl(r("AktuellerWert"))))
        Assert.Equal("Werkzeug", zeilen(0)("Kategorie"))
    End Sub

    <Fact>
    Public Sub ReservierteStueckOhneBestandFehlen()
        ' Reserving 8 pieces of article 1 against a stock of 5 gives FehlendeStk = 8 − 5 = 3.
        Db.Exec("insert into `buchvorgaenge-artikel` (Typ, Nummer, ArtNr, Stk) values ('AU', 7, 1, 8)")
        Dim zeile = Db.Tabelle("select ReserviertStk, FehlendeStk from lagerArtikelLagerbestand where ArtNr=1").Rows(0)
        Assert.Equal({8.0, 3.0}, {CDbl(zeile(0)), CDbl(zeile(1))})
    End Sub

    <Fact>
    Public Sub InventurlisteZeigtDieGefiltertenZeilen()
        Dim liste As String = Nothing
        Ui.Run(Sub()
                   Dim form As New Lagerbestand
                   form.Show()
                   ' With location 2 only article 2 remains, so the report lists just "2": the
                   ' inventory list follows the filtered rows, not the whole stock.
                   Ui.Waehlen(form.LagerortControl1, 2)
                   form.FilterButton.PerformClick()
                   form.btnReportInventurliste.PerformClick()
                   liste = Ui.BerichtArtikel("Inventurliste")
               End Sub)

        Assert.Empty(Ui.Dialoge)
        Assert.Equal("2", liste)
    End Sub

    <Fact>
    Public Sub DoppelklickAufZeilenkopfFordertArtikelmaskeMitDerenArtNrAn()
        ModuleCommandListener.Init()
        Dim befehle = Ui.Befehle(Sub()
                                     Dim form As New Lagerbestand
                                     form.Show()
                                     Dim grid = form.OfAdressenlisteDataGridView
                                     grid.ClearSelection()
                                     grid.Rows(1).Selected = True
                                     ' The click point is the middle of row 1's header (half the
                                     ' header width, half the row height), so the double-click
                                     ' lands on the row header of the row holding article 2.
                                     Dim zeile = grid.GetRowDisplayRectangle(1, False)
                                     Ui.Ausloesen(grid, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, grid.RowHeadersWidth \ 2, zeile.Y + zeile.Height \ 2, 0))
                                 End Sub)

        Dim befehl = Assert.IsType(Of IntraSellOeffneArtikelMaskeCommand)(Assert.Single(befehle))
        Assert.Equal(IntraSellCommands.oeffneArtikelStammdaten, befehl.command)
        Assert.Equal(2, befehl.ArtNr)
        Assert.Contains(befehl.Serialize(), Ui.Log())
    End Sub

    <Fact>
    Public Sub SplitterpositionKommtBeimNaechstenOeffnenWieder()
        Dim wieder As Integer
        Ui.Run(Sub()
                   Dim form As New Lagerbestand
                   form.Show()
                   ' The chosen distance is expected to be saved as the text "310" in
                   ' LAGERBESTAND_SPLITTER_SIZE and applied again by the next Lagerbestand that
                   ' opens.
                   form.SplitContainer.SplitterDistance = 310
                   form.Close()
                   Dim neu As New Lagerbestand
                   neu.Show()
                   wieder = neu.SplitContainer.SplitterDistance
               End Sub)

        Assert.Equal("310", VarValue("LAGERBESTAND_SPLITTER_SIZE"))
        Assert.Equal(310, wieder)
    End Sub
End Class
