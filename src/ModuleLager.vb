Imports IntraSell_DLL
Imports MySql.Data.MySqlClient

''' <summary>
''' Posting of stock bookings into the movements table lager.
''' </summary>
Public Module ModuleLager

    ''' <summary>
    ''' Posts every pending line of lagerlagerbuchung into lager and deletes it there: LE raises the
    ''' stock by Stk, LA lowers it, LK moves no stock and carries its cost in EKPreis. With
    ''' druckeBarcode a line without Seriennr gets one made from the movement's unique Id.
    ''' </summary>
    Public Sub Buchen(druckeBarcode As Boolean, ByRef meldung As String)
        Dim anzahl As Integer = 0
        For Each zeile As DataRow In OpenRecordsetInMemory("select Id from lagerlagerbuchung order by Id").Rows
            Dim cmd As New MySqlCommand(
                "insert into lager (Vorgangstyp, Vorgangsnummer, Datum, Seriennr, ArtNr, Stk, EKPreis, LieferantNr, LagerOrt, GewichtBrutto, GewichtNetto, GewichtTara, Einheiten) " &
                "select Vorgangstyp, Vorgangsnummer, Datum, Seriennr, ArtNr, case Vorgangstyp when 'LA' then -Stk when 'LK' then 0 else Stk end, " &
                "EKPreis, LieferantNr, LagerOrt, GewichtBrutto, GewichtNetto, GewichtTara, Einheiten from lagerlagerbuchung where Id=@Id; " &
                "update lager set Seriennr=concat('LB', lpad(Id, 8, '0')) where Id=last_insert_id() and @Barcode and coalesce(Seriennr, '')=''; " &
                "delete from lagerlagerbuchung where Id=@Id")
            cmd.Parameters.AddWithValue("Id", zeile("Id"))
            cmd.Parameters.AddWithValue("Barcode", druckeBarcode)
            FirstRow(cmd)
            anzahl += 1
        Next
        meldung = anzahl & " Lagerbuchung(en) eingebucht."
    End Sub

    ''' <summary>
    ''' Books the article lines of the Vorgang out of stock, from the location that holds most of each
    ''' article; closing the same Vorgang again replaces its earlier movements.
    ''' </summary>
    Public Sub LagerBuchungVorgangBeimAbschliessen(typ As String, nummer As Integer)
        Dim cmd As New MySqlCommand(
            "delete from lager where Vorgangstyp=@Typ and Vorgangsnummer=@Nummer; " &
            "insert into lager (Vorgangstyp, Vorgangsnummer, Datum, ArtNr, Stk, EKPreis, LagerOrt) " &
            "select v.Typ, v.Nummer, now(), v.ArtNr, -v.Stk, a.EKPreis, coalesce((select l.LagerOrt from lager l where l.ArtNr=v.ArtNr " &
            "group by l.LagerOrt order by sum(l.Stk) desc limit 1), 0) " &
            "from `buchvorgaenge-artikel` v left join grartikel a on a.ArtNr=v.ArtNr where v.Typ=@Typ and v.Nummer=@Nummer")
        cmd.Parameters.AddWithValue("Typ", typ)
        cmd.Parameters.AddWithValue("Nummer", nummer)
        FirstRow(cmd)
    End Sub

    ''' <summary>
    ''' The LagerNr of the storage location of that name, created when missing.
    ''' </summary>
    Public Function LagerortAnlegen(name As String) As Integer
        Dim cmd As New MySqlCommand("select LagerNr from `grartikel-lagerort` where LagerOrt=@Name")
        cmd.Parameters.AddWithValue("Name", name)
        Dim lagerNr As Object = FirstRow(cmd)
        If lagerNr Is Nothing Then
            cmd.CommandText = "insert into `grartikel-lagerort` (LagerOrt) values (@Name); select last_insert_id()"
            lagerNr = FirstRow(cmd)
        End If
        Return CInt(lagerNr)
    End Function
End Module
