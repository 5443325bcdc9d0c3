''' <summary>
''' Drives the stock-booking CSV import window end to end, starting from the booking form's button,
''' and checks the rows read, the strings expected afterwards and the database contents that result.
''' Each test opens the import through ImportOeffnen. It then reads data with ButtonDatenLesen and
''' either closes without booking or imports; one test imports without reading anything first.
''' Values taken from controls are captured into locals inside the lambda and asserted only after it
''' returns.
''' </summary>
Public Class ImportTests
    Inherits DatenbankTest

    ''' <summary>Opens the import as Lagerbuchung's CSV button does.</summary>
    Private Shared Function ImportOeffnen(ByRef buchung As Lagerbuchung) As LagerbuchungImport
        ' ByRef hands the booking form back to the caller, so a test can still read that form's
        ' DsLager after the import window has been closed.
        buchung = New Lagerbuchung
        buchung.Show()
        buchung.ButtonCSVImport.PerformClick()
        Return Ui.Offen(Of LagerbuchungImport)()
    End Function

    <Fact>
    Public Sub BeispieltextLesenUndOhneBuchungSpeichern()
        Dim gelesen As Integer, angezeigt As Integer
        Ui.Run(Sub()
                   Dim buchung As Lagerbuchung = Nothing
                   Dim import = ImportOeffnen(buchung)
                   ' No text is set before reading, so the two rows counted here come from
                   ' whatever text the import window already holds.
                   import.ButtonDatenLesen.PerformClick()
                   gelesen = import.DsLagerLagerbuchung.lagerlagerbuchung.Rows.Count
                   import.ButtonSchliessenOhneDurchfuehren.PerformClick()
                   ' The booking form still shows both rows after the import is closed without
                   ' booking them, and the query below finds them stored in lagerlagerbuchung.
                   angezeigt = buchung.DsLager.lagerlagerbuchung.Rows.Count
               End Sub)

        Assert.Empty(Ui.Dialoge)
        Assert.Equal(2, gelesen)
        Assert.Equal(2, angezeigt)
        ' Joining location and supplier by their keys checks that the stored LagerOrt and
        ' LieferantNr numbers resolve to the right names, not just that some numbers were written.
        Dim zeilen = Db.Tabelle("select b.Vorgangstyp, b.Vorgangsnummer, b.ArtNr, b.Stk, o.LagerOrt, l.Name from lagerlagerbuchung b " &
                                "join `grartikel-lagerort` o on o.LagerNr=b.LagerOrt join lieferanten l on l.IDNR=b.LieferantNr order by b.ArtNr")
        Assert.Equal({"LE|100012|1|100|Lager1|Metro", "LE|100012|2|20|Lager1|Metro"},
                     zeilen.Rows.Cast(Of DataRow)().Select(Function(r) String.Join("|", r.ItemArray)))
        ' The join above found both a location row and a supplier row, so a total of 2 means
        ' exactly one row in each table: the two lines did not create a second location or
        ' supplier.
        Assert.Equal(2L, Db.Exec("select (select count(*) from `grartikel-lagerort`) + (select count(*) from lieferanten)"))
    End Sub

    <Fact>
    Public Sub FehlerhafteZeileWirdGezaehltUndDieAnderenGelesen()
        Dim gelesen As Integer
        Ui.Run(Sub()
                   Dim buchung As Lagerbuchung = Nothing
                   Dim import = ImportOeffnen(buchung)
                   ' Lines as Mono's text box gives typed ones: separated by LF alone.
                   import.TextBoxDaten.Text = "ArtNr;BelegNr;Menge;Lagerort;Lieferant" & vbLf & "1;7;viel;Lager1;Metro" & vbLf & "2;7;5;Lager1;Metro" & vbLf & "3;7;1"
                   import.ButtonDatenLesen.PerformClick()
                   gelesen = import.DsLagerLagerbuchung.lagerlagerbuchung.Rows.Count
               End Sub)

        Assert.StartsWith("1 Fehler in der Liste!: ", Assert.Single(Ui.Dialoge))
        Assert.Equal(1, gelesen)
    End Sub

    <Fact>
    Public Sub BuchungDurchfuehrenBuchtDieGelesenenZeilenEin()
        Ui.Run(Sub()
                   Dim buchung As Lagerbuchung = Nothing
                   Dim import = ImportOeffnen(buchung)
                   import.ButtonDatenLesen.PerformClick()
                   import.ButtonDatenImportieren.PerformClick()
               End Sub)

        Assert.Equal({"Fertig: 2 Lagerbuchung(en) eingebucht."}, Ui.Dialoge)
        ' After booking, the staging table is empty and lager holds 100 + 20 = 120 pieces, so the
        ' read rows were moved into stock rather than copied.
        Assert.Equal(0L, Db.Exec("select count(*) from lagerlagerbuchung"))
        Assert.Equal(120.0, Db.Exec("select sum(Stk) from lager"))
    End Sub

    <Fact>
    Public Sub BuchungOhneDatenSagtKeineDaten()
        Ui.Run(Sub()
                   Dim buchung As Lagerbuchung = Nothing
                   ImportOeffnen(buchung).ButtonDatenImportieren.PerformClick()
               End Sub)

        Assert.Equal({"Keine Daten: Daten zuerst einlesen!"}, Ui.Dialoge)
        ' Pressing import before reading must leave lager empty.
        Assert.Equal(0L, Db.Exec("select count(*) from lager"))
    End Sub
End Class
