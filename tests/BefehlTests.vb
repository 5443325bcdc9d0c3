Imports System.Reflection

''' <summary>
''' Each test here requests stock-booking commands directly and reads the resulting stock back from
''' lagerArtikelLagerbestand.
''' </summary>
Public Class BefehlTests
    Inherits DatenbankTest

    ''' <summary>
    ''' Article 1 starts with 10 in stock at location 1 and article 2 with 5 at location 2.
    ''' Operation RE 4711 holds 3 of article 1 and 2 of article 2, so booking it out gives 10-3=7
    ''' and 5-2=3, that is "7,3".
    ''' </summary>
    Public Sub New()
        Db.Stammdaten()
        Db.Exec("insert into lager (Vorgangstyp, Vorgangsnummer, Datum, ArtNr, Stk, LagerOrt) values " &
                "('LE', 1, now() - interval 1 hour, 1, 10, 1), ('LE', 1, now() - interval 1 hour, 2, 5, 2)")
        Db.Exec("insert into `buchvorgaenge-artikel` (Typ, Nummer, ArtNr, Stk) values ('RE', 4711, 1, 3), ('RE', 4711, 2, 2)")
        ' The listener has to be started before any command in these tests can change the stock.
        ModuleCommandListener.Init()
    End Sub

    ''' <summary>
    ''' One stock figure per article in ArtNr order, joined by commas, so "10,5" before any booking.
    ''' </summary>
    Private Shared Function Bestaende() As String
        Return String.Join(",", Db.Tabelle("select LagerBestand from lagerArtikelLagerbestand order by ArtNr").Rows.Cast(Of DataRow)().Select(Function(r) r(0)))
    End Function

    ''' <summary>
    ''' Running the same command a second time must leave "7,3". The serialized command also has to
    ''' show up in the log.
    ''' </summary>
    <Fact>
    Public Sub AbschlussEinesVorgangsBuchtSeineArtikelAusUndZaehltNichtDoppelt()
        Dim nachErstem As String
        RequestCommandDirekt(New IntraSellLagerbuchungCommand With {.Typ = "RE", .Nummer = 4711})
        nachErstem = Bestaende()
        RequestCommandDirekt(New IntraSellLagerbuchungCommand With {.Typ = "RE", .Nummer = 4711})

        Assert.Equal("7,3", nachErstem)
        Assert.Equal("7,3", Bestaende())
        Assert.Contains(New IntraSellLagerbuchungCommand With {.Typ = "RE", .Nummer = 4711}.Serialize(), Ui.Log())
    End Sub

    <Fact>
    Public Sub BewegungenDesVorgangsOeffnenLagerBewegungNurMitDessenZeilen()
        ' The two LE rows are dated an hour back, so the RE rows booked here are the newest ones.
        ' The full list then has 4 rows, with an RE row first.
        LagerBuchungVorgangBeimAbschliessen("RE", 4711)
        Dim vorgaenge As String = Nothing, alle As Integer, neueste As Object = Nothing
        Ui.Run(Sub()
                   RequestCommandDirekt(New IntraSellLagerbuchungenFürVorgangCommand With {.Typ = "RE", .Nummer = "4711"})
                   Dim form = Ui.Offen(Of LagerBewegung)()
                   Dim zeilen = form.LagerDataGridView.Rows.Cast(Of DataGridViewRow)()
                   vorgaenge = String.Join(",", zeilen.Select(Function(r) r.Cells("Vorgangstyp").Value & r.Cells("Vorgangsnummer").Value))
                   form.Close()
                   Dim liste As New LagerBewegung
                   liste.Show()
                   alle = liste.LagerDataGridView.Rows.Count
                   neueste = liste.LagerDataGridView.Rows(0).Cells("Vorgangstyp").Value
                   ' "vier" is not a number. The command is expected to fail into the log and not
                   ' into a dialog, which is what the first and last asserts check.
                   RequestCommandDirekt(New IntraSellLagerbuchungenFürVorgangCommand With {.Typ = "RE", .Nummer = "vier"})
               End Sub)

        Assert.Empty(Ui.Dialoge)
        Assert.Equal("RE4711,RE4711", vorgaenge)
        Assert.Equal(4, alle)
        Assert.Equal("RE", neueste)
        Assert.Contains("Fehler in LagerbuchungCommandListener.OnCommandEvent", Ui.Log())
    End Sub

    <Fact>
    Public Sub NachDestroyAendertEinBefehlNichts()
        ' After Destroy the command must leave the stock at its initial "10,5".
        ModuleCommandListener.Destroy()
        Try
            RequestCommandDirekt(New IntraSellLagerbuchungCommand With {.Typ = "RE", .Nummer = 4711})
        Finally
            ' The module keeps its stopped listener, so it is started again for the other tests.
            Dim listener = GetType(ModuleCommandListener).GetField("LagerbuchungCommandListener", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing)
            ' Init is called on the same listener instance that Destroy stopped, read from the
            ' module's private shared field.
            CType(listener, LagerbuchungCommandListener).Init()
        End Try

        Assert.Equal("10,5", Bestaende())
    End Sub
End Class
