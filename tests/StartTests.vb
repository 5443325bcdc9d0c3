''' <summary>
''' Starts the whole application through its MyApplication object and checks the start window's
''' title, the connected database, and that each of four buttons and four menu items opens its form.
''' app.Run blocks the thread, so every check happens in a timer tick once the message loop is
''' running. The tick handler closes Start at the end, which lets Run return. Results are collected
''' into locals and asserted after Run has returned.
''' </summary>
Public Class StartTests
    Inherits DatenbankTest

    <Fact>
    Public Sub ProgrammstartZeigtStartUndJederKnopfUndMenuepunktOeffnetSeinFormular()
        Dim titel As String = Nothing, datenbank As Object = Nothing
        Dim geoeffnet As New List(Of String)
        Ui.Run(Sub()
                   Dim app As New IntraSell_Lager.My.MyApplication
                   ' The 300 ms interval gives the start window time to appear; the timer is
                   ' stopped on the first tick so the checks run once.
                   Dim timer As New Windows.Forms.Timer With {.Interval = 300}
                   AddHandler timer.Tick,
                       Sub()
                           timer.Stop()
                           Dim start = Ui.Offen(Of Start)()
                           titel = start.Text
                           datenbank = FirstRow("select database()")
                           ' Each pair holds a click and the form type it should open; every
                           ' button has a menu item expecting the same type.
                           Dim klicks As New List(Of Tuple(Of Action, Type)) From {
                               Tuple.Create(Of Action, Type)(AddressOf start.btnLagerbuchung.PerformClick, GetType(Lagerbuchung)),
                               Tuple.Create(Of Action, Type)(AddressOf start.btnLagestand.PerformClick, GetType(Lagerbestand)),
                               Tuple.Create(Of Action, Type)(AddressOf start.Button2.PerformClick, GetType(Lagerort)),
                               Tuple.Create(Of Action, Type)(AddressOf start.btnLagerbwegungen.PerformClick, GetType(LagerBewegung)),
                               Tuple.Create(Of Action, Type)(AddressOf start.LagerbuchungToolStripMenuItem.PerformClick, GetType(Lagerbuchung)),
                               Tuple.Create(Of Action, Type)(AddressOf start.LagerbestandToolStripMenuItem.PerformClick, GetType(Lagerbestand)),
                               Tuple.Create(Of Action, Type)(AddressOf start.LagerplätzeToolStripMenuItem.PerformClick, GetType(Lagerort)),
                               Tuple.Create(Of Action, Type)(AddressOf start.LagbewegungToolStripMenuItem.PerformClick, GetType(LagerBewegung))}
                           For Each klick In klicks
                               klick.Item1.Invoke()
                               Ui.Pumpen()
                               ' The form is found by exact type among the open forms and closed
                               ' afterwards, so the later menu-item lookup of the same type finds
                               ' a newly opened form rather than the one from the button.
                               Dim form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.GetType() Is klick.Item2)
                               geoeffnet.Add(klick.Item2.Name & If(form IsNot Nothing AndAlso form.Visible, " offen", " fehlt"))
                               If form IsNot Nothing Then form.Close()
                           Next
                           ' Closing the start window ends app.Run, so the assertions after the
                           ' lambda can run.
                           start.Close()
                       End Sub
                   timer.Start()
                   ' An empty array is passed as the command-line arguments.
                   app.Run({})
               End Sub)

        Assert.Equal("Lagerverwaltung, Vers. 2024.07.19", titel)
        Assert.Equal("intrasell_test", datenbank)
        Assert.Contains("LagerbuchungCommandListener.Init", Ui.Log())
        Assert.Equal({"Lagerbuchung offen", "Lagerbestand offen", "Lagerort offen", "LagerBewegung offen",
                      "Lagerbuchung offen", "Lagerbestand offen", "Lagerort offen", "LagerBewegung offen"}, geoeffnet)
        Assert.Empty(Ui.Dialoge)
    End Sub
End Class
