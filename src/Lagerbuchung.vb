' Stages stock movements in the lagerlagerbuchung table through LagerlagerbuchungBindingSource,
' then posts them in one batch. Entering any input control creates a row if none is current.
' Choosing an article fills that row with quantity 1, the remembered storage location and
' supplier, the article barcode, the purchase price and an operation number shared by all staged
' rows of the same movement type. Saving writes the staged rows through the table adapter. Posting
' saves first, captures the distinct type and number pairs, calls Buchen, reloads the form and can
' request one print per pair. The barcode check box decides both printing and whether the
' serial-number check runs.
Imports IntraSell_Net
Imports IntraSell_Net_Base
Imports IntraSell_DLL
Imports MySql.Data.MySqlClient

Public Class Lagerbuchung
    Implements InterfaceExportableGrid


#Region "Deklarationen"
    ''' <summary>
    ''' Last positive storage location number chosen, copied into each new or edited row; until one
    ''' is chosen CInt turns Nothing into 0.
    ''' </summary>
    Private letzterLagerort As Object
    ''' <summary>
    ''' Last positive supplier number chosen, carried into later rows the same way as
    ''' letzterLagerort.
    ''' </summary>
    Private letzterLieferant As Object
#End Region

    Private Sub Form_Verlassen() Handles Me.Verlassen

        Close()

    End Sub
    ''' <summary>
    ''' Writes the staging grid to CSV through the shared grid helper.
    ''' </summary>
    Public Sub Export(ByVal sender As Object) Implements InterfaceExportableGrid.Export

        Call FunctionsDataGrid.ExportDGToCSV(DataGridViewLagerLagerbuchung, Nothing, Nothing, False)

    End Sub

    ''' <summary>
    ''' AddNew appends a row and makes it Current, so the typed row is read back from Current. The
    ''' operation number comes from GetVorgangNummer, so it matches the other staged rows of the
    ''' same type. The article control and serial box are cleared so the previous position's values
    ''' are not reused.
    ''' </summary>
    Private Sub NeuePosition()
        Try
            Dim drv As DataRowView = LagerlagerbuchungBindingSource.AddNew
            Dim r As dsLager.lagerlagerbuchungRow

            r = LagerlagerbuchungBindingSource.Current.row
            r.Datum = Now
            r.Vorgangstyp = GetBewegungsart()
            r.Vorgangsnummer = CInt(GetVorgangNummer())
            r.LagerOrt = CInt(letzterLagerort)
            r.LieferantNr = CInt(letzterLieferant)
            ArtikelControl1.ArtNr = 0
            SerienNrOriginal_TextBox.Text = ""

            ' Focusing the article control raises NeuePositionWennKeine, but Current is already
            ' set by then, so no second row is added.
            ArtikelControl1.Focus()
        Catch ex As Exception
            HandleAppError(ex, Nothing, False)
        End Try
    End Sub

#Region "Events"
    Private Sub NeuePositionWennKeine(sender As Object, e As EventArgs) _
                                        Handles Vorgangnummer_TextBox.Enter,
                                                Vorgangtyp_TextBox.Enter,
                                                LieferantControl1.Enter,
                                                LagerortControl1.Enter,
                                                SerienNrOriginal_TextBox.GotFocus,
                                                ArtikelControl1.GotFocus,
                                                ArtikelControl1.Enter

        ' Later handlers read Current.row without a null check, so a row must exist before any
        ' input is typed.
        If LagerlagerbuchungBindingSource.Current Is Nothing Then Call NeuePosition()

    End Sub
    ''' <summary>
    ''' Also called again after posting to reload everything. Order matters: the navigator is bound
    ''' first, the staging rows are loaded, then the article list. Control state and the movement
    ''' type are applied after data is present.
    ''' </summary>
    Private Sub Lagerbuchung_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            ParentBindingNavigator.BindingSource = LagerlagerbuchungBindingSource
            ds = DsLager

            BuchungenLaden()
            ' Turned off so the article list fill is not rejected by dataset constraint checks.
            DsArtikel.EnforceConstraints = False
            GrArtikellisteTableAdapter.Fill(DsArtikel.grArtikelliste)
            Call SetControlState()
            Call Bewegungsart_AfterUpdate()
            ' The printing choice is restored only when a stored value exists; otherwise the
            ' designer default stays.
            If ExistsVarValue("LAGER_BARCODES_DRUCKEN") Then
                cbDruckeBarcode.Checked = VarValue("LAGER_BARCODES_DRUCKEN")
            End If
        Catch ex As Exception
            HandleAppError(ex, Nothing, False)
        End Try
    End Sub
    Public Sub BuchungenLaden()
        LagerlagerbuchungTableAdapter.Fill(DsLager.lagerlagerbuchung)
    End Sub
    ''' <summary>
    ''' Nimmt die Werte aus jede Zeile aus LagerLagerbuchung und bucht in tabelle Lager ein
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub EinbuchenButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EinbuchenButton.Click
        ' SetControlState runs afterwards so the buttons reflect the staged row count after
        ' posting.
        Try
            Call BuchungenDurchfuehren()
            Call SetControlState()
        Catch ex As Exception
            HandleAppError(ex, Nothing, False)
        End Try
    End Sub
    Public Sub ButtonPositionEinfuegen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPositionEinfuegen.Click

        Try
            Call NeuePosition()
            Call SetControlState()
        Catch ex As Exception
            HandleAppError(ex, Nothing, False)
        End Try

    End Sub
    Private Sub ArtikelControl1_ArtNrAdded(ArtNr As Integer) Handles ArtikelControl1.ArtNrAdded
        Try

            ' Refilling the article list lets a newly created article appear without reopening the
            ' form.
            DsArtikel.EnforceConstraints = False
            GrArtikellisteTableAdapter.Fill(DsArtikel.grArtikelliste)

        Catch ex As Exception
            HandleAppError(ex, Nothing, False)
        End Try
    End Sub
    Public Sub ArtikelControl1_ArtNrChanged(ByVal ArtNr As Integer) _
        Handles ArtikelControl1.ArtNrChanged
        Try

            Call NeueArtNrEingegeben(ArtNr)

        Catch ex As Exception
            HandleAppError(ex, Nothing, False)
        End Try
    End Sub

#End Region
    ''' <summary>
    ''' Returns False on any failure, which BuchungenDurchfuehren uses to skip posting.
    ''' </summary>
    Public Function SaveEdits() As Boolean
        Try
            Try
                If Not LagerlagerbuchungBindingSource.Current Is Nothing Then
                    Dim r As dsLager.lagerlagerbuchungRow = LagerlagerbuchungBindingSource.Current.Row
                    ' Reading a typed column that is DBNull throws, so a current row without an
                    ' article lands in the catch and its pending edit is cancelled. This keeps it
                    ' out of the update below.
                    Dim a As Integer = r.ArtNr

                End If


            Catch ex As Exception
                LagerlagerbuchungBindingSource.CancelEdit()
            End Try
            ' Validate pushes control values into the row before EndEdit commits it and Update
            ' writes added, changed and deleted rows.
            Validate()
            LagerlagerbuchungBindingSource.EndEdit()
            LagerlagerbuchungTableAdapter.Update(DsLager)
            Call SetControlState()
            Return True
        Catch ex As Exception
            HandleAppError(ex, Nothing, False)
            Return False
        End Try
    End Function
    Private Sub BindingNavigatorSaveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Save
        Try
            Call SaveEdits()
            ' Reloads even when SaveEdits failed, which replaces unsaved grid contents with the
            ' stored rows.
            Call BuchungenLaden()


        Catch ex As Exception
            HandleAppError(ex, Nothing, False)
        End Try
    End Sub
    Public Sub GroupBoxBewegungsart_Changed(sender As Object, e As EventArgs) Handles EingangRadioButton.Click, AusgangRadioButton.Click, LagerkostenRadioButton.Click
        Call Bewegungsart_AfterUpdate()
    End Sub


    ''' <summary>
    ''' Scans the in-memory staged rows of the current movement type and takes the last one in table
    ''' order. For example, with staged rows LE/500 and LE/500 and type LE, 500 is returned. With no
    ''' LA row staged and type LA, a new number is requested. The return is untyped, so callers
    ''' convert it with CInt.
    ''' </summary>
    Private Function GetVorgangNummer()

        Dim bewegungsArt = GetBewegungsart()

        Dim q = From r As dsLager.lagerlagerbuchungRow In DsLager.lagerlagerbuchung.Rows
                Where _
                     r.Vorgangstyp = bewegungsArt
                       Select r

        Dim letzteBuchung As dsLager.lagerlagerbuchungRow = q.LastOrDefault

        If Not letzteBuchung Is Nothing Then

            ' The type text box is set only when an existing number is reused.
            Vorgangtyp_TextBox.Text = letzteBuchung.Vorgangstyp
            Return letzteBuchung.Vorgangsnummer
        End If

        Return intrasell.vorgang.GetNewVorgangNummer(bewegungsArt, -1)

    End Function
    ''' <summary>
    ''' Writes the selected type into the current row, if any, and adapts the form. LK hides
    ''' quantity and supplier and labels the price as storage costs. LE and LA show both and label
    ''' it as purchase price.
    ''' </summary>
    Private Sub Bewegungsart_AfterUpdate()

        Try
            Dim bewegungsart As Object = GetBewegungsart()

            If Not LagerlagerbuchungBindingSource.Current Is Nothing Then
                Dim r As dsLager.lagerlagerbuchungRow = LagerlagerbuchungBindingSource.Current.row
                r.Vorgangstyp = bewegungsart
            End If

            If bewegungsart = "LK" Then

                StkTextBox.Visible = False
                LieferantControl1.Visible = False

                Preis_NettoLabel.Text = "Lagerkosten"

            ElseIf bewegungsart = "LE" Or bewegungsart = "LA" Then

                StkTextBox.Visible = True
                LieferantControl1.Visible = True
                Preis_NettoLabel.Text = "Einstandspreis"
            End If

        Catch ex As Exception
            HandleAppError(ex, Nothing, False)
        End Try
    End Sub

    ''' <summary>
    ''' Requires a current row. The price is always refreshed from GetEinstandsPreis, but the
    ''' operation number is filled only when still null, so a number set in NeuePosition is kept.
    ''' </summary>
    Public Sub ArtNrUpdate()
        Dim r As dsLager.lagerlagerbuchungRow = LagerlagerbuchungBindingSource.Current.row
        Dim bewegungsart = GetBewegungsart()
        r.Vorgangstyp = bewegungsart
        r.EKPreis = Convert.ToDouble(GetEinstandsPreis(r.ArtNr, 0))
        If r.IsVorgangsnummerNull Then r.Vorgangsnummer = CInt(GetVorgangNummer())

        ' LK rows are cost postings, so quantity, all three weights and units are set to 0. This
        ' overrides the quantity of 1 set in NeueArtNrEingegeben.
        If bewegungsart = "LK" Then
            r.Stk = 0
            r.GewichtNetto = 0
            r.GewichtBrutto = 0
            r.GewichtTara = 0
            r.Einheiten = 0
        End If

    End Sub

    ''' <summary>
    ''' Runs when the article control reports a new article number. Fields are filled in a fixed
    ''' order: basic values, the optional serial-number check, the barcode, then ArtNrUpdate last so
    ''' its LK handling wins.
    ''' </summary>
    Private Sub NeueArtNrEingegeben(ArtNr As Integer)

        Dim r As dsLager.lagerlagerbuchungRow = LagerlagerbuchungBindingSource.Current.row
        r.ArtNr = ArtNr
        r.Stk = 1
        r.Datum = Now
        r.LagerOrt = CInt(letzterLagerort)
        r.LieferantNr = CInt(letzterLieferant)


        Dim barcode As Object

        ' The serial-number check only matters while printing is off, because checking the box is
        ' its only consequence.
        If Not cbDruckeBarcode.Checked Then

            Dim cmd As New MySqlCommand("select Seriennummer from grArtikel where ArtNr=@ArtNr")
            cmd.Parameters.AddWithValue("ArtNr", r.ArtNr)
            Dim seriennummerPflicht As Object = FirstRow(cmd)

            ' Only a real Boolean True counts; DBNull or any other value leaves the box unchanged.
            If TypeOf (seriennummerPflicht) Is Boolean AndAlso seriennummerPflicht Then
                MsgBox("ArtNr '" & r.ArtNr & "' benötigt eine Seriennummer. " & vbCr &
                       " Bitte Lieferant auswählen." & vbCr &
                       " Das Programm wird Barcodes generieren.", vbInformation)

                ' As in SerienNrOriginal_TextBox_KeyUp: not saved by cbDruckeBarcode_Click.
                cbDruckeBarcode.Checked = True


            End If
        End If

        Dim sql As String = "select barcode from grArtikel where artnr=" & r.ArtNr

        barcode = FirstRow(sql)

        ' A DBNull barcode clears the serial box but leaves any existing Seriennr in the row as it
        ' was.
        If IsDBNull(barcode) Then
            SerienNrOriginal_TextBox.Text = ""
        Else

            r.Seriennr = barcode
            SerienNrOriginal_TextBox.Text = r.Seriennr

        End If

        Call ArtNrUpdate()

    End Sub
    ''' <summary>
    ''' Posting runs only after a successful save; otherwise the user is asked to check the input.
    ''' </summary>
    Private Sub BuchungenDurchfuehren()

        Try
            If SaveEdits() Then
                ' Grouping yields one row per type and number pair. For example, staged rows
                ' LE/500, LE/500 and LA/501 give two pairs, and so two print requests.
                Dim sql As String = "select Vorgangstyp, Vorgangsnummer" & vbCrLf &
                                    "from lagerLagerBuchung " & vbCrLf &
                                    "group by Vorgangstyp,  Vorgangsnummer"

                ' Captured before Buchen and the reload, so printing uses the pairs that were
                ' staged at posting time.
                Dim Vorgaenge As DataTable = OpenRecordsetInMemory(sql)
                Dim msgV As String = Nothing
                ' Kept before the reload below, which restores the stored default of the check box.
                Dim druckeBarcode As Boolean = cbDruckeBarcode.Checked

                Buchen(druckeBarcode, msgV)

                UserMessagePopUp(Messages.Generell_fertig, msgV, MsgBoxStyle.Information, Nothing)

                ' Reloads the staging rows and the article list, then recomputes the button
                ' states.
                Lagerbuchung_Load(Nothing, Nothing)

                If druckeBarcode Then

                    For Each row In Vorgaenge.Rows
                        Dim c As New IntraSellVorgangCommand With {
                                .command = IntraSellCommands.c081_vorgangausdrucken,
                                .Nummer = row("Vorgangsnummer"),
                                .Typ = row("Vorgangstyp")
                            }
                        RequestCommandDirekt(c)

                    Next
                End If

            Else
                MsgBox(Messages.Generell_Eingabe_pruefen, vbExclamation)

            End If

        Catch ex As Exception
            HandleAppError(ex, Nothing, False)
        End Try

    End Sub
    Private Sub SerienNrOriginal_TextBox_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SerienNrOriginal_TextBox.KeyUp
        Try

            Dim scannerSendetReturn As Boolean = VarValue_Default(Variablen.BARCODE_SCANNER_SENDS_RUTURN, True)

            ' When the scanner sends no Return, every key release triggers a lookup. Otherwise
            ' only Enter does.
            If Not scannerSendetReturn Or e.KeyValue = Keys.Enter Then

                ' Set without storing the preference, because only a user Click on the box
                ' persists it.
                cbDruckeBarcode.Checked = True

                Dim ArtNr As Object = GetArtNrNachSeriennummer(sender.Text)

                ' An empty result means no article matched the scanned text, and nothing changes.
                If ArtNr <> "" Then

                    Dim k As Integer = CInt(ArtNr)

                    ArtikelControl1.ArtNr = k
                    Dim r As dsLager.lagerlagerbuchungRow = LagerlagerbuchungBindingSource.Current.row
                    r.ArtNr = k

                End If
            End If

        Catch ex As Exception
            HandleAppError(ex, Nothing, False)
        End Try
    End Sub
    ''' <summary>
    ''' A recognised serial goes into both the row and the text box. Focus then moves to the
    ''' quantity box, where Enter adds the next position.
    ''' </summary>
    Private Sub ArtikelControl1_SerialNrErkannt(SerialNr As Object) Handles ArtikelControl1.SerialNrErkannt
        Dim r As dsLager.lagerlagerbuchungRow = LagerlagerbuchungBindingSource.Current.row

        r.Seriennr = SerialNr
        SerienNrOriginal_TextBox.Text = SerialNr

        StkTextBox.Focus()
    End Sub

    ''' <summary>
    ''' Eingabe in Stk nach ENTER -> neue position
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub StkTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles StkTextBox.KeyPress
        ' Enter in the quantity box acts like the insert button, so scanning can continue without
        ' the mouse.
        If e.KeyChar = ChrW(Keys.Enter) Then
            Call ButtonPositionEinfuegen_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Defaults to LE, and later checks override earlier ones. If several buttons were checked at
    ''' once, LA wins over LE and LE over LK. The return is untyped, so callers compare or assign it
    ''' as a string.
    ''' </summary>
    Private Function GetBewegungsart()
        Dim bewegungsart As String = "LE"

        If LagerkostenRadioButton.Checked = True Then bewegungsart = "LK"
        If EingangRadioButton.Checked = True Then bewegungsart = "LE"
        If AusgangRadioButton.Checked = True Then bewegungsart = "LA"

        Return bewegungsart

    End Function
    ''' <summary>
    ''' Nur noch falls von Hand eingestellt. keine Aktion bei Brutto
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub GewichtNetto_TextBox_TextChanged(sender As Object, e As EventArgs) Handles GewichtNetto_TextBox.TextChanged
        Try


            ' The null-conditional read makes this safe during loading, when text changes can fire
            ' before any row is current.
            Dim r As dsLager.lagerlagerbuchungRow = LagerlagerbuchungBindingSource.Current?.row

            If r Is Nothing Then Exit Sub

            Dim netto As String = CType(sender, TextBox).Text
            If netto = "" Then Exit Sub

            r.GewichtNetto = netto

            ' Tare is derived as gross minus net. For example, gross 12.5 and net 10 give tare
            ' 2.5, which is shown in the tare box.
            r.GewichtTara = r.GewichtBrutto - r.GewichtNetto

            GewichtTarra_TextBox.Text = r.GewichtTara

        Catch ex As Exception
            HandleAppError(ex, Nothing, False)
        End Try
    End Sub
    ''' <summary>
    ''' The row count comes from the database, not the in-memory table, so unsaved new rows do not
    ''' enable posting or the log. If the count fails, c stays 0 and both buttons are disabled.
    ''' Article entry stays locked and the hint stays visible until a supplier with a positive ID is
    ''' selected.
    ''' </summary>
    Sub SetControlState()
        Try
            Dim c As Integer = 0

            Try

                Dim sql As String = "select count(Id) from  lagerlagerbuchung"
                c = FirstRow(sql)

            Catch ex As Exception

                HandleAppError(ex, Nothing, True)
            End Try

            ProtokollButton.Enabled = c > 0
            EinbuchenButton.Enabled = c > 0

            ArtikelControl1.Enabled = LieferantControl1.IDNR > 0
            TableLayoutPanel1.Enabled = LieferantControl1.IDNR > 0
            LabelHintLieferant.Visible = LieferantControl1.IDNR <= 0


        Catch ex As Exception
            HandleAppError(ex, Nothing, True)
        End Try
    End Sub

    ''' <summary>
    ''' Only positive supplier IDs are remembered and written into the current row; 0 or less leaves
    ''' the previous supplier in effect.
    ''' </summary>
    Private Sub LieferantControl1_IDNRChanged(ByVal IDNR As Integer) Handles LieferantControl1.IDNRChanged

        If IDNR > 0 Then
            ArtikelControl1.Enabled = True
            TableLayoutPanel1.Enabled = True
            Call SetControlState()
            letzterLieferant = IDNR

            Dim r As dsLager.lagerlagerbuchungRow = LagerlagerbuchungBindingSource.Current.row
            If Not r Is Nothing Then
                r.LieferantNr = CInt(letzterLieferant)
            End If
        End If

    End Sub
    ''' <summary>
    ''' As with suppliers, only positive location numbers are remembered and copied into the current
    ''' row.
    ''' </summary>
    Private Sub LagerortControl1_LagerNrChanged(LagerNr As Integer) Handles LagerortControl1.LagerNrChanged
        If LagerNr > 0 Then
            letzterLagerort = LagerNr

            Dim r As dsLager.lagerlagerbuchungRow = LagerlagerbuchungBindingSource.Current.row
            If Not r Is Nothing Then
                r.LagerOrt = CInt(letzterLagerort)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Handling this event stops the grid from showing its default error dialog; the error is only
    ''' written to debug output.
    ''' </summary>
    Private Sub DataGridViewLagerLagerbuchung_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DataGridViewLagerLagerbuchung.DataError
        Try
            Debug.Print(e.ToString)
        Catch ex As Exception
            HandleAppError(ex, Nothing, False)
        End Try
    End Sub

    Private Sub ProtokollButton_Click(sender As Object, e As EventArgs) Handles ProtokollButton.Click
        Try
            ' Opens the booking log report for today only.
            Call ShowReport(Date.Today, Date.Today, "IntraSell_Net_Reports.LagerBuchungsprotokoll.rdlc", "ShowReportLagerBuchungsprotokoll")
        Catch ex As Exception
            HandleAppError(ex, Nothing, False)
        End Try


    End Sub

    Private Sub ButtonCSVImport_Click(sender As Object, e As EventArgs) Handles ButtonCSVImport.Click
        Try
            LagerbuchungImport.Show()
            ' Once the import form closes, the staging rows and button states are refreshed.
            AddHandler LagerbuchungImport.FormClosed, AddressOf LagerbuchungImport_FormClosed
        Catch ex As Exception
            HandleAppError(ex, Nothing, False)
        End Try


    End Sub

    Private Sub LagerbuchungImport_FormClosed(sender As Object, e As EventArgs)
        Call BuchungenLaden()
        Call SetControlState()
    End Sub

    Private Sub cbDruckeBarcode_Click(sender As Object, e As EventArgs) Handles cbDruckeBarcode.Click
        ' Persists the printing choice only on user clicks; checking the box from code does not
        ' change the stored default.
        SetVarValue("LAGER_BARCODES_DRUCKEN", cbDruckeBarcode.Checked)
    End Sub
End Class
