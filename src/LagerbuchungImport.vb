' Imports stock bookings from semicolon-separated text into an in-memory booking table, then
' stores them and posts them. Loading the form fills that table from the database through its
' table adapter, and the read button replaces the rows with freshly parsed text lines. The import
' button first writes the rows through the same adapter, then calls Buchen and reloads. Every
' handler works on the one shared dataset and adapter, and the import path opens the intrasell
' connection and always closes it in Finally.
Imports IntraSell_Net
Imports IntraSell_Net.ModuleLieferanten
Imports IntraSell_Net_Base
Imports IntraSell_DLL

Public Class LagerbuchungImport
    Inherits AbstractForm
    Private Sub Form_Verlassen() Handles MyBase.Verlassen
        Me.Close()
    End Sub



    Private Sub LagerbuchungImport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            ' The connection is only initialised here, and the Finally block closes it even if
            ' loading fails.
            intrasell.Init(FunctionsDB.GetConnString())

            ' A trailing backslash is added so file names can be appended directly.
            appPath = System.IO.Path.GetDirectoryName(System.Windows.Forms.Application.ExecutablePath) & "\"
            'eigenes Dataset laden
            ds = DsLagerLagerbuchung
            ParentBindingNavigator.BindingSource = LagerLagerbuchungBindingSource
            LoadData()

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            intrasell.CloseConn()
        End Try
    End Sub

    Private Sub BindingNavigatorSaveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Save
        Try
            SaveEdits()
        Catch ex As Exception
            HandleAppError(ex, Nothing, False)
        End Try
    End Sub

    Private Sub SaveEdits()
        LagerLagerbuchungTableAdapter.Update(DsLagerLagerbuchung.lagerlagerbuchung)
    End Sub

    Private Sub LoadData()
        Me.LagerLagerbuchungTableAdapter.Fill(Me.DsLagerLagerbuchung.lagerlagerbuchung)

    End Sub


    ''' <summary>
    ''' Liest die Daten aus dem Text  ein und stellt sie grafisch dar)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub ButtonDatenLesen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonDatenLesen.Click
        'Daten aufbereiten
        Try
            Cursor = Cursors.WaitCursor

            ' Clear drops rows without marking them deleted, so a later Update leaves the stored
            ' rows untouched and only inserts the newly parsed ones.
            DsLagerLagerbuchung.Clear()
            Dim Fehlertext As String = ""
            Dim fehlerAnzahl As Int16 = 0
            ' Each text line is split on ';'. Lines with fewer than five fields, or whose first
            ' field is not numeric (such as a header), are skipped silently, and any fields after
            ' the fifth are ignored.
            For Each antext As String In TextBoxDaten.Text.Split(vbCr)
                ' A conversion failure in one line, such as a non-numeric quantity, is counted and
                ' collected, and parsing goes on with the next line. The row is added only after
                ' all its fields are set.
                Try
                    Dim arr As String() = antext.Split(";")
                    If arr.Length < 5 Then
                        'Feldanzahl zu klein
                    Else
                        If IsNumeric(arr(0)) Then
                            Dim lagerRow As dsLager.lagerlagerbuchungRow = CType(DsLagerLagerbuchung.lagerlagerbuchung.NewRow(), dsLager.lagerlagerbuchungRow)

                            lagerRow.Datum = Now
                            ' Example: "4711;B-100;5;L1;L2" gives ArtNr 4711, Vorgangsnummer B-100
                            ' and Stk 5.
                            lagerRow.ArtNr = arr(0)
                            lagerRow.Vorgangstyp = "LE"
                            lagerRow.Vorgangsnummer = arr(1)
                            lagerRow.Stk = arr(2)

                            lagerRow.LagerOrt = LagerortAnlegen(arr(3))
                            lagerRow.LieferantNr = LieferantAnlegen(arr(4))
                            DsLagerLagerbuchung.lagerlagerbuchung.AddlagerlagerbuchungRow(lagerRow)

                        End If
                    End If
                Catch ex As Exception
                    fehlerAnzahl += 1
                    Fehlertext &= vbCrLf & ex.Message
                End Try

            Next

            ' All line errors are reported together in one popup after parsing ends.
            If fehlerAnzahl > 0 Then
                UserMessagePopUp(fehlerAnzahl & " Fehler in der Liste!", Fehlertext, MsgBoxStyle.Critical, Nothing)
            End If


        Catch ex As Exception
            HandleAppError(ex, Nothing, False)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Speichert die Eingabe und schließt das Fenster, ohne die Buchung durchzuführen
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub ButtonSchliessenOhneDurchfuehren_Click(sender As Object, e As EventArgs) Handles ButtonSchliessenOhneDurchfuehren.Click
        Try
            ' Saving and reloading before closing keeps the entered rows without posting them.
            SaveEdits()
            LoadData()
            Me.Close()

        Catch ex As Exception
            HandleAppError(ex, Nothing, False)
        End Try
    End Sub

    Private Sub ButtonDatenImportieren_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonDatenImportieren.Click
        Try
            Cursor = Cursors.WaitCursor
            intrasell.Init(FunctionsDB.GetConnString())
            intrasell.OpenConn()
            ' The rows are stored first, so an empty table is detected after saving, and the early
            ' Exit still runs Finally.
            SaveEdits()
            If DsLagerLagerbuchung.lagerlagerbuchung.Rows.Count = 0 Then
                UserMessagePopUp("Keine Daten", "Daten zuerst einlesen!", MsgBoxStyle.Information, Nothing)
                Exit Sub
            End If
            Dim Rueckmeldung As String = Nothing
            Buchen(False, Rueckmeldung)

            ' The feedback text filled in by Buchen is shown as the message body.
            UserMessagePopUp(Messages.Generell_fertig, Rueckmeldung, MsgBoxStyle.Information, Nothing)
            LoadData()
        Catch ex As Exception
            HandleAppError(ex, Nothing, False)
        Finally
            intrasell.CloseConn()
            Cursor = Cursors.Default
        End Try
    End Sub
End Class
