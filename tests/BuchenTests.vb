''' <summary>
''' Fills in the stock-booking form as a user would, saves it, books it, and then checks what
''' reached the database and the other windows. The cases cover an entry followed by an exit,
''' storage costs, generated serial numbers with a print command per operation, and the report of
''' the day's bookings. Form steps run through Ui.Run on a window thread, and every dialog answered
''' there is collected in Ui.Dialoge. Each test starts from the master data of Db.Stammdaten on an
''' empty database.
''' </summary>
Public Class BuchenTests
    Inherits DatenbankTest

    Public Sub New()
        Db.Stammdaten()
    End Sub

    Private Shared Function Bestand(artNr As Integer, spalte As String) As Double
        Return CDbl(Db.Exec("select " & spalte & " from lagerArtikelLagerbestand where ArtNr=@p0", artNr))
    End Function

    <Fact>
    Public Sub EingangUndAusgangEinbuchenErgibtDenBestand()
        Dim angezeigt As Double
        Ui.Run(Sub()
                   Dim form = LagerbuchungTests.Oeffnen(1, 1)
                   LagerbuchungTests.Position(form, "1", "10")
                   form.AusgangRadioButton.PerformClick()
                   LagerbuchungTests.Position(form, "1", "3")
                   LagerbuchungTests.Speichern(form)
                   form.EinbuchenButton.PerformClick()
                   Dim bestandsliste As New Lagerbestand
                   bestandsliste.Show()
                   ' This reads the window's binding source, so it checks what the window loaded
                   ' rather than querying the database again.
                   angezeigt = CType(bestandsliste.LagerArtikelLagerbestandBindingSource(0), DataRowView)("LagerBestand")
               End Sub)

        Assert.Equal({"Fertig: 2 Lagerbuchung(en) eingebucht."}, Ui.Dialoge)
        Assert.Equal(7.0, Bestand(1, "LagerBestand"))
        Assert.Equal(7.0, angezeigt)
        Assert.Equal(0L, Db.Exec("select count(*) from lagerlagerbuchung"))
    End Sub

    <Fact>
    Public Sub LagerkostenBewegenKeinenBestandUndZaehlenAlsLagerkosten()
        Dim felder As String = Nothing
        Ui.Run(Sub()
                   Dim form = LagerbuchungTests.Oeffnen(1, 2)
                   form.LagerkostenRadioButton.PerformClick()
                   felder = form.Preis_NettoLabel.Text & " " & form.StkTextBox.Visible & " " & form.LieferantControl1.Visible
                   Ui.Eingeben(form.ArtikelControl1, "2")
                   LagerbuchungTests.Tippen(form.Preis_NettoTextBox, "40")
                   LagerbuchungTests.Speichern(form)
                   form.EinbuchenButton.PerformClick()
               End Sub)

        Assert.Equal("Lagerkosten False False", felder)
        Assert.Equal(0.0, Bestand(2, "LagerBestand"))
        Assert.Equal(40.0, Bestand(2, "LagerKosten"))
    End Sub

    <Fact>
    Public Sub MitBarcodesErhaltenZeilenOhneSeriennummerEineUndJederVorgangWirdGedruckt()
        ' Two rows have no serial number, one null and one empty, and both must get a distinct
        ' "LB" plus eight digits. "X1" is kept. The rows belong to two operations, LE 5 and LA 9,
        ' and each must be printed once.
        Db.Exec("insert into lagerlagerbuchung (Vorgangstyp, Vorgangsnummer, Datum, Seriennr, ArtNr, Stk, LagerOrt) values " &
                "('LE', 5, now(), null, 2, 2, 1), ('LA', 9, now(), '', 2, 1, 1), ('LE', 5, now(), 'X1', 1, 1, 1)")
        ' The variable is switched off, so the printing checked here comes from the box ticked on
        ' the form.
        SetVarValue("LAGER_BARCODES_DRUCKEN", False)
        ModuleCommandListener.Init()
        Dim befehle = Ui.Befehle(Sub()
                                     Dim form As New Lagerbuchung
                                     form.Show()
                                     form.cbDruckeBarcode.Checked = True
                                     form.EinbuchenButton.PerformClick()
                                 End Sub)

        Dim nummern = Db.Tabelle("select Seriennr from lager order by Id").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))).ToList()
        Assert.Matches("^LB\d{8}$", nummern(0))
        Assert.Matches("^LB\d{8}$", nummern(1))
        Assert.NotEqual(nummern(0), nummern(1))
        Assert.Equal("X1", nummern(2))
        Assert.Equal({"LA 9", "LE 5"}, befehle.Cast(Of IntraSellVorgangCommand)().
                     Where(Function(c) c.command = IntraSellCommands.c081_vorgangausdrucken).Select(Function(c) c.Typ & " " & c.Nummer).OrderBy(Function(t) t))
        Assert.Equal(2, befehle.Count)
        Assert.Contains(befehle(1).Serialize(), Ui.Log())
    End Sub

    <Fact>
    Public Sub ProtokollZeigtDieHeuteGespeichertenBuchungen()
        Db.Exec("insert into lager (Vorgangstyp, Vorgangsnummer, Datum, ArtNr, Stk) values ('LE', 1, now(), 2, 4)")
        Dim artikel As String = Nothing
        Ui.Run(Sub()
                   Dim form = LagerbuchungTests.Oeffnen(1, 1)
                   LagerbuchungTests.Position(form, "1", "3")
                   LagerbuchungTests.Position(form, "2", "5")
                   LagerbuchungTests.Speichern(form)
                   Db.Exec("insert into lagerlagerbuchung (Vorgangstyp, Vorgangsnummer, Datum, ArtNr, Stk) values ('LE', 2, now() - interval 1 day, 1, 6)")
                   form.ProtokollButton.PerformClick()
                   artikel = Ui.BerichtArtikel("ShowReportLagerBuchungsprotokoll")
               End Sub)

        Assert.Empty(Ui.Dialoge)
        Assert.Equal("1,2", artikel)
    End Sub
End Class
