Imports System.IO

Public Class LagerortTests
    Inherits DatenbankTest

    Private Shared Function SpeichernKnopf(form As AbstractForm) As ToolStripItem
        ' Returns the item itself, not just a click, so the layout test can also read its bounds
        ' and placement.
        Return form.ParentBindingNavigator.Items.Cast(Of ToolStripItem)().First(Function(i) i.Text = "Speichern")
    End Function

    Private Shared Sub Speichern(form As AbstractForm)
        SpeichernKnopf(form).PerformClick()
    End Sub

    <Fact>
    Public Sub LagerorteAnlegenUmbenennenLoeschenUndWiederOeffnen()
        Dim gespeichert As DataTable = Nothing, wiedergeoeffnet As Integer, verdeckt As Boolean = True
        Ui.Run(Sub()
                   Dim form As New Lagerort
                   form.Show()
                   ' The save item's bounds are converted to screen coordinates so they can be
                   ' compared with the buttons. It counts as covered if it sits in the overflow
                   ' menu or overlaps the close or export button.
                   Dim knopf = SpeichernKnopf(form), flaeche = form.ParentBindingNavigator.RectangleToScreen(knopf.Bounds)
                   verdeckt = knopf.Placement <> ToolStripItemPlacement.Main OrElse
                       {form.ButtonSchliessen, form.ButtonExport}.Any(Function(b) b.RectangleToScreen(b.ClientRectangle).IntersectsWith(flaeche))
                   Dim grid = form.Grartikel_einheitenDataGridView
                   For Each name In {"Halle", "Keller"}
                       ' Each new row is added through the navigator. Its second cell is then
                       ' edited through the grid's editing control and ended, which commits the
                       ' name to the bound row.
                       form.ParentBindingNavigator.AddNewItem.PerformClick()
                       grid.CurrentCell = grid.Rows(form.GrartikellagerortBindingSource.Position).Cells(1)
                       grid.BeginEdit(True)
                       grid.EditingControl.Text = name
                       grid.EndEdit()
                   Next
                   Speichern(form)
                   ' The first row is renamed and the second removed before saving again, so
                   ' exactly one row, "Halle Nord", is expected in the table and in the grid of a
                   ' reopened form.
                   form.GrartikellagerortBindingSource.Position = 0
                   CType(form.GrartikellagerortBindingSource.Current, DataRowView)("LagerOrt") = "Halle Nord"
                   form.GrartikellagerortBindingSource.RemoveAt(1)
                   Speichern(form)
                   form.Close()
                   gespeichert = Db.Tabelle("select LagerNr, LagerOrt from `grartikel-lagerort`")
                   Dim wieder As New Lagerort
                   wieder.Show()
                   wiedergeoeffnet = wieder.Grartikel_einheitenDataGridView.Rows.Count
               End Sub)

        Assert.False(verdeckt, "Speichern liegt unter einem Knopf oder im Überlauf")
        Assert.Empty(Ui.Dialoge)
        Assert.Equal(1, gespeichert.Rows.Count)
        Assert.Equal("Halle Nord", gespeichert.Rows(0)("LagerOrt"))
        Assert.Equal(1, wiedergeoeffnet)
    End Sub

    <Fact>
    Public Sub ExportSchreibtKopfzeileUndEineZeileJeGitterzeile()
        Db.Stammdaten()
        ' The file is deleted first so a leftover from an earlier run cannot satisfy the
        ' assertion; File.Delete does not throw when the file is missing.
        Dim datei = Path.Combine(Path.GetTempPath(), "lagerorte.csv")
        File.Delete(datei)
        Ui.Antwort = datei
        Ui.Run(Sub()
                   Dim form As New Lagerort
                   form.Show()
                   ' With MandantNr hidden, the expected output has only LagerNr and LagerOrt: a
                   ' header line, then one ";"-separated line per grid row.
                   form.MandantNrDataGridViewTextBoxColumn.Visible = False
                   form.ButtonExport.PerformClick()
               End Sub)

        Assert.Equal({"LagerNr;LagerOrt", "1;Halle", "2;Keller"}, File.ReadAllLines(datei))
    End Sub
End Class
