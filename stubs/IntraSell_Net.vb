' Stand-in for the host application's library IntraSell_Net (not the real library): the article,
' category and supplier controls, supplier and article look-ups, and plain windows in place of the
' host's report renderer.
Imports System.ComponentModel
Imports IntraSell_DLL
Imports IntraSell_Net_Base

Namespace IntraSell_Net

    Public Interface InterfaceExportableGrid
        Sub Export(sender As Object)
    End Interface

    ''' <summary>A text box for an article number, EAN, barcode or serial number.</summary>
    Public Class ArtikelControl
        Inherits UserControl

        Public Event ArtNrChanged(ArtNr As Integer)
        Public Event SerialNrErkannt(SerialNr As Object)
        Public Event ArtNrAdded(ArtNr As Integer)

        Private WithEvents TextBoxEingabe As New TextBox With {.Dock = DockStyle.Fill}
        Private WithEvents ButtonNeu As New Button With {.Text = "+", .Dock = DockStyle.Right, .Width = 24, .Visible = False}
        Private _artNr As Integer
        Private _showAddNew As Boolean

        Public Property ShowArtikelSelectorButton As Boolean
        Public Property ShowDetailsButton As Boolean

        Public Sub New()
            Controls.Add(TextBoxEingabe)
            Controls.Add(ButtonNeu)
            Height = 24
        End Sub

        <Bindable(True)>
        Public Property ArtNr As Integer
            Get
                Return _artNr
            End Get
            Set(value As Integer)
                _artNr = value
                TextBoxEingabe.Text = If(value > 0, CStr(value), "")
            End Set
        End Property

        Public Property ShowAddNew As Boolean
            Get
                Return _showAddNew
            End Get
            Set(value As Boolean)
                _showAddNew = value
                ButtonNeu.Visible = value
            End Set
        End Property

        Private Sub TextBoxEingabe_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBoxEingabe.KeyDown
            If e.KeyCode = Keys.Enter Then Eingabe()
        End Sub

        Private Sub TextBoxEingabe_Leave(sender As Object, e As EventArgs) Handles TextBoxEingabe.Leave
            Eingabe()
        End Sub

        ''' <summary>Takes the text as article number, EAN, barcode or serial number, in that order.</summary>
        Private Sub Eingabe()
            Dim text = TextBoxEingabe.Text.Trim()
            If text = "" Then _artNr = 0
            If text = "" OrElse text = CStr(_artNr) Then Exit Sub
            Dim gefunden As Object = Nothing
            If IsNumeric(text) Then gefunden = FirstRow(Command("select ArtNr from grartikel where ArtNr=@p0", text))
            If gefunden Is Nothing Then gefunden = FirstRow(Command("select ArtNr from grartikel where EAN=@p0", text))
            Dim seriennummer = gefunden Is Nothing
            If seriennummer Then gefunden = GetArtNrNachSeriennummer(text)
            If gefunden Is Nothing OrElse CStr(gefunden) = "" Then
                ArtNr = _artNr
                Exit Sub
            End If
            ArtNr = CInt(gefunden)
            RaiseEvent ArtNrChanged(_artNr)
            If seriennummer Then RaiseEvent SerialNrErkannt(text)
        End Sub

        ''' <summary>Creates a new article with the Bezeichnung that the user enters.</summary>
        Private Sub ButtonNeu_Click(sender As Object, e As EventArgs) Handles ButtonNeu.Click
            Dim bezeichnung = InputBox("Bezeichnung des neuen Artikels:", "Neuer Artikel")
            If bezeichnung = "" Then Exit Sub
            ArtNr = CInt(FirstRow(Command("insert into grartikel (Bezeichnung) values (@p0); select last_insert_id()", bezeichnung)))
            RaiseEvent ArtNrAdded(_artNr)
            RaiseEvent ArtNrChanged(_artNr)
        End Sub
    End Class

    ''' <summary>A combo box of the categories by name; ArtKatNr 0 is none.</summary>
    Public Class ArtikelKategorieControl
        Inherits UserControl

        Public ReadOnly ArtKatNrComboBox As New ComboBox With {.Dock = DockStyle.Fill, .DropDownStyle = ComboBoxStyle.DropDownList}
        Public Property ShowAddNew As Boolean
        Public Property ZustandSpeichern As Boolean

        Public Sub New()
            Controls.Add(ArtKatNrComboBox)
            Height = 24
        End Sub

        Public Property ArtKatNr As Integer
            Get
                Return If(ArtKatNrComboBox.SelectedValue Is Nothing, 0, CInt(ArtKatNrComboBox.SelectedValue))
            End Get
            Set(value As Integer)
                If ArtKatNrComboBox.DataSource IsNot Nothing Then ArtKatNrComboBox.SelectedValue = value
            End Set
        End Property

        Protected Overrides Sub OnLoad(e As EventArgs)
            MyBase.OnLoad(e)
            If DesignMode Then Exit Sub
            Auswahl(ArtKatNrComboBox, "select ArtKatNr, Name from `grartikel-kategorien` order by Name")
        End Sub
    End Class

    ''' <summary>A combo box of the suppliers.</summary>
    Public Class LieferantControl
        Inherits UserControl

        Public Event IDNRChanged(IDNR As Integer)

        Private WithEvents ComboBoxLieferant As New ComboBox With {.Dock = DockStyle.Fill, .DropDownStyle = ComboBoxStyle.DropDownList}
        Private _idnr As Integer

        Public Property ShowAddNew As Boolean
        Public Property ShowObjektSelectorButton As Boolean

        Public Sub New()
            Controls.Add(ComboBoxLieferant)
            Height = 24
        End Sub

        <Bindable(True)>
        Public Property IDNR As Integer
            Get
                Return _idnr
            End Get
            Set(value As Integer)
                _idnr = value
                If ComboBoxLieferant.DataSource IsNot Nothing Then ComboBoxLieferant.SelectedValue = value
            End Set
        End Property

        Protected Overrides Sub OnLoad(e As EventArgs)
            MyBase.OnLoad(e)
            If DesignMode Then Exit Sub
            Auswahl(ComboBoxLieferant, "select IDNR, Name from lieferanten order by Name")
            IDNR = _idnr
        End Sub

        Private Sub ComboBoxLieferant_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles ComboBoxLieferant.SelectionChangeCommitted
            _idnr = CInt(ComboBoxLieferant.SelectedValue)
            RaiseEvent IDNRChanged(_idnr)
        End Sub
    End Class

    Public Class Calculator
        Inherits UserControl
        Public Property Kurs As Decimal
        Public Property TextBoxMoney As TextBox
    End Class

    Public Module ModuleLieferanten
        ''' <summary>The supplier of that name, created when missing.</summary>
        Public Function LieferantAnlegen(name As String) As Integer
            Dim idnr = FirstRow(Command("select IDNR from lieferanten where Name=@p0", name))
            If idnr Is Nothing Then idnr = FirstRow(Command("insert into lieferanten (Name) values (@p0); select last_insert_id()", name))
            Return CInt(idnr)
        End Function
    End Module

    Public Module ModuleArtikel
        ''' <summary>The ArtNr whose barcode or EAN, or a posted movement's Seriennr, equals the text; "" when none.</summary>
        Public Function GetArtNrNachSeriennummer(text As String) As String
            Dim artNr = FirstRow(Command("select ArtNr from grartikel where barcode=@p0 or EAN=@p0", text))
            If artNr Is Nothing Then artNr = FirstRow(Command("select ArtNr from lager where Seriennr=@p0 order by Id desc", text))
            Return If(artNr Is Nothing, "", CStr(artNr))
        End Function

        ''' <summary>The article's purchase price, 0 when none.</summary>
        Public Function GetEinstandsPreis(ArtNr As Integer, LieferantNr As Integer) As Double
            Dim preis = FirstRow(Command("select EKPreis from grartikel where ArtNr=@p0", ArtNr))
            Return If(preis Is Nothing OrElse IsDBNull(preis), 0, CDbl(preis))
        End Function

        ''' <summary>Fills the combo box with the rows (value, name) and an empty first entry (0) for none.</summary>
        Friend Sub Auswahl(combo As ComboBox, sql As String)
            Dim table = OpenRecordsetInMemory(sql)
            Dim leer = table.NewRow()
            leer(0) = 0
            table.Rows.InsertAt(leer, 0)
            combo.DisplayMember = table.Columns(1).ColumnName
            combo.ValueMember = table.Columns(0).ColumnName
            combo.DataSource = table
        End Sub
    End Module

    ''' <summary>The host renders reports; here each opens a plain window with a grid of its rows.</summary>
    Public Module ModuleReports
        ''' <summary>The booking protocol: the saved pending bookings dated from von to bis, whole days, in their order.</summary>
        Public Sub ShowReport(von As Date, bis As Date, report As String, name As String)
            ZeigeListe(name, ReadTable(Command("select * from lagerlagerbuchung where Datum >= @p0 and Datum < @p1 order by Id", von.Date, bis.Date.AddDays(1))))
        End Sub

        ''' <summary>The inventory list: the stock rows that match the filter.</summary>
        Public Sub ShowReportLagerInventurliste(von As Date, bis As Date, filter As String)
            Dim bestand As New dsLager
            bestand.EnforceConstraints = False
            Call New dsLagerTableAdapters.lagerArtikelLagerbestandTableAdapter().Fill(bestand.lagerArtikelLagerbestand)
            ZeigeListe("Inventurliste", New DataView(bestand.lagerArtikelLagerbestand) With {.RowFilter = filter})
        End Sub

        Private Sub ZeigeListe(titel As String, daten As Object)
            Dim fenster As New Form With {.Text = titel, .Size = New Size(900, 500)}
            fenster.Controls.Add(New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .DataSource = daten})
            fenster.Show()
        End Sub
    End Module

End Namespace
