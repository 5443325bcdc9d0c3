Imports System.Reflection

Public Class LagerbuchungTests
    Inherits DatenbankTest

    Public Sub New()
        Db.Stammdaten()
    End Sub

    Friend Shared Sub Speichern(form As AbstractForm)
        form.ParentBindingNavigator.Items.Cast(Of ToolStripItem)().First(Function(i) i.Text = "Speichern").PerformClick()
    End Sub

    ''' <summary>As a user does: into the supplier box, supplier and location chosen.</summary>
    Friend Shared Function Oeffnen(lieferant As Integer, lagerort As Integer) As Lagerbuchung
        Dim form As New Lagerbuchung
        form.Show()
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
        Dim taste = GetType(Control).GetMethod("OnKeyPress", BindingFlags.Instance Or BindingFlags.NonPublic)
        taste.Invoke(form.StkTextBox, {New KeyPressEventArgs(ChrW(Keys.Enter))})
        Ui.Pumpen()
    End Sub

    Friend Shared Sub Tippen(box As TextBox, text As String)
        box.Focus()
        Ui.Pumpen()
        box.Text = text
    End Sub

    <Fact>
    Public Sub ZweiArtikelEinesLieferantenUndOrtesWerdenUnterEinerVorgangsnummerGespeichert()
        Dim knoepfe As String = Nothing
        Ui.Run(Sub()
                   Dim form = Oeffnen(2, 2)
                   Position(form, "1", "3")
                   Position(form, "2", "4")
                   Speichern(form)
                   knoepfe = form.EinbuchenButton.Enabled & "/" & form.ProtokollButton.Enabled
               End Sub)

        Assert.Empty(Ui.Dialoge)
        Dim zeilen = Db.Tabelle("select Vorgangstyp, Vorgangsnummer, ArtNr, Stk, Seriennr, EKPreis, LieferantNr, LagerOrt from lagerlagerbuchung order by Id")
        Assert.Equal({"LE|1|1|3|BC-1|12.5|2|2", "LE|1|2|4|BC-2|3|2|2"},
                     zeilen.Rows.Cast(Of DataRow)().Select(Function(r) String.Join("|", r.ItemArray)))
        Assert.Equal("True/True", knoepfe)
    End Sub
End Class
