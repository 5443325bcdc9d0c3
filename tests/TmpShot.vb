Public Class TmpShot
    Inherits DatenbankTest
    <Fact>
    Public Sub Zeigen()
        Db.Stammdaten()
        Ui.Run(Sub()
                   Dim f As Form = Nothing
                   Select Case Environment.GetEnvironmentVariable("SHOW")
                       Case "buchung" : f = New Lagerbuchung
                       Case "bestand" : f = New Lagerbestand
                       Case "ort" : f = New Lagerort
                       Case "import" : f = New LagerbuchungImport
                       Case Else : f = New LagerBewegung
                   End Select
                   f.Show()
                   Dim t = Now
                   Do While (Now - t).TotalSeconds < 12
                       Application.DoEvents() : Thread.Sleep(20)
                   Loop
               End Sub)
        IO.File.WriteAllText("/tmp/dialoge.txt", String.Join(vbLf, Ui.Dialoge))
    End Sub
End Class
