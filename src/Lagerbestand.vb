' A stock-level form that fills a typed dataset table of article stock through a table adapter and
' shows it in a grid. Filtering happens in memory: the filter button reloads the table, builds a
' filter expression from the lookup controls, the search text, the price range and the tri-state
' check boxes, and sets it on the binding source. The inventory list report receives that same
' filter string, so it matches the grid. Double-clicking a row header opens the article's master
' data, and Export writes the grid to CSV through the shared export interface.
Imports IntraSell_Net_Base
Imports IntraSell_Net
Imports IntraSell_DLL

Public Class Lagerbestand : Implements IntraSell_Net.InterfaceExportableGrid
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub
    Private Sub Form_Verlassen() Handles MyBase.Verlassen
        Me.Close()
    End Sub

    Public Sub Export(sender As Object) Implements InterfaceExportableGrid.Export
        ExportDGToCSV(OfAdressenlisteDataGridView, Nothing, Nothing, False)
    End Sub
    Private Sub Lagerbestand_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            ' A location number of -1 means no storage location is chosen, because the filter adds
            ' a location condition only for values of 0 or more.
            Me.LagerortControl1.LagerNr = -1
            Me.ParentBindingNavigator.Visible = False

            Me.LoadData()

            Dim _formUtility As New FormUtility
            _formUtility.MakeSplitterCustomizable(SplitContainer, "LAGERBESTAND_SPLITTER_SIZE")

        Catch ex As Exception
            HandleAppError(ex, Nothing, False)
        End Try

    End Sub

    Public Sub LoadData()
        Try
            ' With constraints off, rows that break the dataset's keys or relations do not make
            ' the fill throw.
            DsLager.EnforceConstraints = False
            Me.LagerArtikelLagerbestandTableAdapter.Fill(Me.DsLager.lagerArtikelLagerbestand)
        Catch ex As Exception
            HandleAppError(ex, Nothing, False)
        End Try
    End Sub

    Private Sub FilterButton_Click(sender As Object, e As EventArgs) Handles FilterButton.Click
        Try
            'Daten neu laden
            Me.LoadData()
            Dim whereClause As String = Nothing

            ' Starting with 1=1 lets each condition be appended with " and " whatever else
            ' applies, so the binding source always gets a non-empty filter.
            whereClause = "1=1 "
            If IsNumeric(Me.LagerortControl1.LagerNr) And Me.LagerortControl1.LagerNr >= 0 Then
                whereClause &= " and LagerNr = " & Me.LagerortControl1.LagerNr
            End If

            If Me.ArtikelControl1.ArtNr > 0 And IsNumeric(Me.ArtikelControl1.ArtNr) Then
                whereClause &= " and ArtNr = " & Me.ArtikelControl1.ArtNr
            End If

            If Me.BezeichnungTextBox.Text.Length > 0 Then
                ' Quotes are doubled so a search like O'Neil becomes O''Neil and stays inside the
                ' literal. The trailing % makes this a prefix match on EAN or on any of the three
                ' text columns.
                whereClause &= " and (EAN Like '" & Me.BezeichnungTextBox.Text.Replace("'", "''") & "%'  or Bezeichnung Like '" & Me.BezeichnungTextBox.Text.Replace("'", "''") & "%' or Bezeichnung1 Like '" & Me.BezeichnungTextBox.Text.Replace("'", "''") & "%' or Beschreibung Like '" & Me.BezeichnungTextBox.Text.Replace("'", "''") & "%') "
            End If

            If Me.ArtikelKategorieControl1.ArtKatNr > 0 Then
                ' The category is matched by the combo box's displayed text, not by its number.
                ' The number only decides whether the condition applies at all.
                whereClause &= " and Kategorie = '" & Me.ArtikelKategorieControl1.ArtKatNrComboBox.Text.Replace("'", "''") & "'"
            End If

            If Me.PreisVonTextBox.Text.Length > 0 And IsNumeric(Me.PreisVonTextBox.Text) Then
                ' CDbl reads the text in the current culture, and the invariant culture writes it
                ' back with a dot. For example, 12,5 typed under a comma-decimal culture becomes
                ' 12.5, the form the filter expression expects.
                whereClause &= " and PreisATS >= " & CDbl(Me.PreisVonTextBox.Text).ToString(Globalization.CultureInfo.InvariantCulture)
            End If

            If Me.PreisBisTextBox.Text.Length > 0 And IsNumeric(Me.PreisBisTextBox.Text) Then
                whereClause &= " and PreisATS <= " & CDbl(Me.PreisBisTextBox.Text).ToString(Globalization.CultureInfo.InvariantCulture)
            End If

            ' An indeterminate box leaves that flag unfiltered, while checked and unchecked add "=
            ' True" and "= False". The same pattern repeats for the flags below.
            If Not (Me.LagerArtikelCheckBox.CheckState = CheckState.Indeterminate) Then
                whereClause += " and LagerArtikel = " & IIf(LagerArtikelCheckBox.CheckState = CheckState.Checked, "True", "False")
            End If

            If Not (Me.SeriennummerCheckBox.CheckState = CheckState.Indeterminate) Then
                whereClause += " and Seriennummer = " & IIf(SeriennummerCheckBox.CheckState = CheckState.Checked, "True", "False")
            End If

            If Not (Me.SetArtikelCheckBox.CheckState = CheckState.Indeterminate) Then
                whereClause += " and SetArtikel = " & IIf(SetArtikelCheckBox.CheckState = CheckState.Checked, "True", "False")
            End If

            If Not (Me.ProduktAktivCheckBox.CheckState = CheckState.Indeterminate) Then
                whereClause += " and ProduktAktiv = " & IIf(ProduktAktivCheckBox.CheckState = CheckState.Checked, "True", "False")
            End If

            If Not (Me.NichtBestellbarCheckBox.CheckState = CheckState.Indeterminate) Then
                whereClause += " and NichtBestellbar = " & IIf(NichtBestellbarCheckBox.CheckState = CheckState.Checked, "True", "False")
            End If

            If Not (Me.ProduktAktivOnlineCheckBox.CheckState = CheckState.Indeterminate) Then
                whereClause += " and ProduktAktivOnline = " & IIf(ProduktAktivOnlineCheckBox.CheckState = CheckState.Checked, "True", "False")
            End If

            'Filter setzen
            If whereClause IsNot Nothing Then
                Me.LagerArtikelLagerbestandBindingSource.Filter = whereClause
            Else
                Me.LagerArtikelLagerbestandBindingSource.Filter = Nothing
            End If

        Catch ex As Exception
            HandleAppError(ex, Nothing, False)
        End Try
    End Sub

    Private Sub OfAdressenlisteDataGridView_RowHeaderMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles OfAdressenlisteDataGridView.RowHeaderMouseDoubleClick
        Try
            ' The first cell of the first selected row is taken as the article number. With no
            ' selected row, or a non-numeric cell, the exception is caught and reported below.
            Dim artNr As Object = Me.OfAdressenlisteDataGridView.SelectedRows(0).Cells(0).Value

            Dim _command As New IntraSellOeffneArtikelMaskeCommand
            _command.command = IntraSellCommands.oeffneArtikelStammdaten
            _command.ArtNr = CInt(artNr)

            RequestCommandDirekt(_command)
        Catch ex As Exception
            HandleAppError(ex, Nothing, False)
        End Try

    End Sub
    Private Sub PreisVonTextBox_TextChanged(sender As Object, e As EventArgs) Handles PreisVonTextBox.TextChanged
        ' Copying the lower bound keeps the range at a single price until the upper bound is
        ' edited. Typing 100 as the lower bound sets the upper bound to 100 as well.
        Me.PreisBisTextBox.Text = Me.PreisVonTextBox.Text
    End Sub

    Private Sub btnReportInventurliste_Click(sender As Object, e As EventArgs) Handles btnReportInventurliste.Click
        Try
            ' Both report dates are today, and the grid's current filter is passed unchanged.
            ShowReportLagerInventurliste(Date.Today, Date.Today, Me.LagerArtikelLagerbestandBindingSource.Filter)
        Catch ex As Exception
            HandleAppError(ex, Nothing, False)
        End Try


    End Sub
End Class
