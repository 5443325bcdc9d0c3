' Stand-in for the host application's library IntraSell_Net_Base (not the real library): the forms'
' base class, the typed DataSets with their table adapters, settings, CSV export and message texts.
Imports System.ComponentModel
Imports System.Configuration
Imports System.IO
Imports IntraSell_DLL
Imports IntraSell_Net

Namespace IntraSell_Net_Base

    Public Class AbstractForm
        Inherits Form

        Public Event Verlassen()
        Public Event Save(sender As Object, e As EventArgs)

        Public Property ds As DataSet
        Public WithEvents ButtonSchliessen As New Button With {.Text = "Schließen", .Size = New Size(90, 25)}
        Public WithEvents ButtonExport As New Button With {.Text = "Export CSV", .Size = New Size(90, 25), .Visible = False}
        Public ReadOnly ParentBindingNavigator As New BindingNavigator(True) With {.Dock = DockStyle.Fill}
        Private WithEvents SaveItem As New ToolStripButton("Speichern") With {.Overflow = ToolStripItemOverflow.Never}
        Private ReadOnly TopPanel As New Panel With {.Dock = DockStyle.Top, .Height = 39}

        Public Sub New()
            ParentBindingNavigator.Items.Add(SaveItem)
            TopPanel.Controls.Add(ParentBindingNavigator)
            Controls.Add(TopPanel)
            Controls.Add(ButtonExport)
            Controls.Add(ButtonSchliessen)
        End Sub

        ''' <summary>Loads the form and puts the close button, and the export button on a form with an
        ''' exportable grid, at the top right, above the form's own controls; the navigator gets the room
        ''' left of them, and what does not fit goes into its overflow, "Speichern" staying in view.</summary>
        Protected Overrides Sub OnLoad(e As EventArgs)
            MonoBindungen.OhneNeueZeile(Me)
            MonoBindungen.ZeilenkopfDoppelklick(Me)
            MonoBindungen.ZeilenMitCrLf(Me)
            MyBase.OnLoad(e)
            If ParentBindingNavigator.BindingSource IsNot Nothing Then MonoBindungen.Angleichen(Me, ParentBindingNavigator.BindingSource)
            ButtonExport.Visible = TypeOf Me Is InterfaceExportableGrid
            For Each b In {ButtonSchliessen, ButtonExport}
                b.Anchor = AnchorStyles.Top Or AnchorStyles.Right
                b.BringToFront()
            Next
            ButtonSchliessen.Location = New Point(ClientSize.Width - ButtonSchliessen.Width - 6, 7)
            ButtonExport.Location = New Point(ButtonSchliessen.Left - ButtonExport.Width - 6, 7)
            TopPanel.Padding = New Padding(0, 0, ClientSize.Width - If(TypeOf Me Is InterfaceExportableGrid, ButtonExport, ButtonSchliessen).Left, 0)
        End Sub

        Public Sub StyleForm()
            TopPanel.BackColor = Color.LightSteelBlue
            ParentBindingNavigator.BackColor = Color.LightSteelBlue
        End Sub

        Private Sub ButtonSchliessen_Click(sender As Object, e As EventArgs) Handles ButtonSchliessen.Click
            RaiseEvent Verlassen()
        End Sub

        Private Sub ButtonExport_Click(sender As Object, e As EventArgs) Handles ButtonExport.Click
            CType(Me, InterfaceExportableGrid).Export(sender)
        End Sub

        Private Sub SaveItem_Click(sender As Object, e As EventArgs) Handles SaveItem.Click
            RaiseEvent Save(sender, e)
        End Sub
    End Class

    ''' <summary>Adds columns given as "Name:Type", a trailing + marking the table's auto-numbered key.</summary>
    Friend Module TypedTables
        Friend Function Define(table As DataTable, columns As String) As DataTable
            For Each spec In columns.Split(","c)
                Dim parts = spec.Trim().TrimEnd("+"c).Split(":"c)
                Dim column = table.Columns.Add(parts(0), Type.GetType("System." & parts(1)))
                If spec.EndsWith("+") Then
                    column.AutoIncrement = True
                    column.AutoIncrementSeed = -1
                    column.AutoIncrementStep = -1
                    table.PrimaryKey = {column}
                End If
            Next
            Return table
        End Function
    End Module

    <DesignerCategory("code")>
    Public Class dsLager
        Inherits DataSet

        Public ReadOnly Property lagerlagerbuchung As New lagerlagerbuchungDataTable
        Public ReadOnly Property _grartikel_lagerort As DataTable = Define(New DataTable("grartikel-lagerort"), "LagerNr:Int32+, LagerOrt:String, MandantNr:Int32")
        Public ReadOnly Property lagerArtikelLagerbestand As DataTable = Define(New DataTable("lagerArtikelLagerbestand"),
            "ArtNr:Int32, EAN:String, Bezeichnung:String, Bezeichnung1:String, Beschreibung:String, Kategorie:String, " &
            "LagerNr:Int32, LagerOrt:String, PreisATS:Double, EKPreis:Double, LagerBestand:Double, ReserviertStk:Double, " &
            "MaxStk:Double, FehlendeStk:Double, AktuellerWert:Double, LagerKosten:Double, Datum:DateTime, Einheiten:Double, " &
            "GewichtBrutto:Double, GewichtNetto:Double, GewichtTara:Double, LagerArtikel:Boolean, Seriennummer:Boolean, " &
            "SetArtikel:Boolean, ProduktAktiv:Boolean, NichtBestellbar:Boolean, ProduktAktivOnline:Boolean")

        Public Sub New()
            DataSetName = "dsLager"
            Tables.AddRange({lagerlagerbuchung, _grartikel_lagerort, lagerArtikelLagerbestand})
        End Sub

        Public Class lagerlagerbuchungDataTable
            Inherits DataTable

            Public Sub New()
                MyBase.New("lagerlagerbuchung")
                Define(Me, "Id:Int32+, Vorgangstyp:String, Vorgangsnummer:Int32, Datum:DateTime, Seriennr:String, ArtNr:Int32, " &
                           "Stk:Double, EKPreis:Double, LieferantNr:Int32, LagerOrt:Int32, GewichtBrutto:Double, " &
                           "GewichtNetto:Double, GewichtTara:Double, Einheiten:Double")
            End Sub

            Public Sub AddlagerlagerbuchungRow(row As lagerlagerbuchungRow)
                Rows.Add(row)
            End Sub

            Protected Overrides Function GetRowType() As Type
                Return GetType(lagerlagerbuchungRow)
            End Function

            Protected Overrides Function NewRowFromBuilder(builder As DataRowBuilder) As DataRow
                Return New lagerlagerbuchungRow(builder)
            End Function

            Protected Overrides Function CreateInstance() As DataTable
                Return New lagerlagerbuchungDataTable
            End Function
        End Class

        ''' <summary>A pending booking line; reading a field that holds DBNull throws.</summary>
        Public Class lagerlagerbuchungRow
            Inherits DataRow

            Friend Sub New(builder As DataRowBuilder)
                MyBase.New(builder)
            End Sub

            Private Function Field(Of T)(name As String) As T
                If IsNull(name) Then Throw New StrongTypingException("Der Wert für Spalte " & name & " in Tabelle lagerlagerbuchung ist DBNull.", Nothing)
                Return CType(Me(name), T)
            End Function

            Public Function IsVorgangsnummerNull() As Boolean
                Return IsNull("Vorgangsnummer")
            End Function

            Public Property Id As Integer
                Get
                    Return Field(Of Integer)("Id")
                End Get
                Set(value As Integer)
                    Me("Id") = value
                End Set
            End Property

            Public Property Vorgangstyp As String
                Get
                    Return Field(Of String)("Vorgangstyp")
                End Get
                Set(value As String)
                    Me("Vorgangstyp") = value
                End Set
            End Property

            Public Property Vorgangsnummer As Integer
                Get
                    Return Field(Of Integer)("Vorgangsnummer")
                End Get
                Set(value As Integer)
                    Me("Vorgangsnummer") = value
                End Set
            End Property

            Public Property Datum As DateTime
                Get
                    Return Field(Of DateTime)("Datum")
                End Get
                Set(value As DateTime)
                    Me("Datum") = value
                End Set
            End Property

            Public Property Seriennr As String
                Get
                    Return Field(Of String)("Seriennr")
                End Get
                Set(value As String)
                    Me("Seriennr") = value
                End Set
            End Property

            Public Property ArtNr As Integer
                Get
                    Return Field(Of Integer)("ArtNr")
                End Get
                Set(value As Integer)
                    Me("ArtNr") = value
                End Set
            End Property

            Public Property Stk As Double
                Get
                    Return Field(Of Double)("Stk")
                End Get
                Set(value As Double)
                    Me("Stk") = value
                End Set
            End Property

            Public Property EKPreis As Double
                Get
                    Return Field(Of Double)("EKPreis")
                End Get
                Set(value As Double)
                    Me("EKPreis") = value
                End Set
            End Property

            Public Property LieferantNr As Integer
                Get
                    Return Field(Of Integer)("LieferantNr")
                End Get
                Set(value As Integer)
                    Me("LieferantNr") = value
                End Set
            End Property

            Public Property LagerOrt As Integer
                Get
                    Return Field(Of Integer)("LagerOrt")
                End Get
                Set(value As Integer)
                    Me("LagerOrt") = value
                End Set
            End Property

            Public Property GewichtBrutto As Double
                Get
                    Return Field(Of Double)("GewichtBrutto")
                End Get
                Set(value As Double)
                    Me("GewichtBrutto") = value
                End Set
            End Property

            Public Property GewichtNetto As Double
                Get
                    Return Field(Of Double)("GewichtNetto")
                End Get
                Set(value As Double)
                    Me("GewichtNetto") = value
                End Set
            End Property

            Public Property GewichtTara As Double
                Get
                    Return Field(Of Double)("GewichtTara")
                End Get
                Set(value As Double)
                    Me("GewichtTara") = value
                End Set
            End Property

            Public Property Einheiten As Double
                Get
                    Return Field(Of Double)("Einheiten")
                End Get
                Set(value As Double)
                    Me("Einheiten") = value
                End Set
            End Property
        End Class
    End Class

    <DesignerCategory("code")>
    Public Class dsArtikel
        Inherits DataSet

        Public ReadOnly Property grArtikelliste As DataTable = Define(New DataTable("grArtikelliste"), "ArtNr:Int32, EANBezeichung:String")
        Public ReadOnly Property grartikel As DataTable = Define(New DataTable("grartikel"), "ArtNr:Int32+, EAN:String, Bezeichnung:String, EKPreis:Double")

        Public Sub New()
            DataSetName = "dsArtikel"
            Tables.AddRange({grArtikelliste, grartikel})
        End Sub
    End Class

    ''' <summary>Reads and writes the table or view of its name through MySql.Data; Update writes added,
    ''' changed and deleted rows, and an added row gets its database key back.</summary>
    <DesignerCategory("code")>
    Public MustInherit Class TableAdapterBase
        Inherits Component

        Private ReadOnly tableName As String
        Public Property ClearBeforeFill As Boolean = True

        Protected Sub New(tableName As String)
            Me.tableName = tableName
        End Sub

        Public Function Fill(table As DataTable) As Integer
            If ClearBeforeFill Then table.Clear()
            Using adapter As New MySqlDataAdapter("select * from `" & tableName & "`", FunctionsDB.GetConnString())
                Return adapter.Fill(table)
            End Using
        End Function

        Protected Function UpdateTable(table As DataTable) As Integer
            Using adapter As New MySqlDataAdapter("select * from `" & tableName & "`", FunctionsDB.GetConnString()),
                  builder As New MySqlCommandBuilder(adapter) With {.ConflictOption = ConflictOption.OverwriteChanges}
                AddHandler adapter.RowUpdated, Sub(sender, e)
                                                   If e.StatementType = StatementType.Insert AndAlso e.Status = UpdateStatus.Continue Then
                                                       e.Row(table.PrimaryKey(0)) = CInt(e.Command.LastInsertedId)
                                                   End If
                                               End Sub
                Return adapter.Update(table)
            End Using
        End Function
    End Class

    Public Class FunctionsDB
        Public Shared Function GetConnString() As String
            Return New ClassSettings().Read("intrasell_daten_2_ConnectionString")
        End Function
    End Class

    ''' <summary>Settings from the program's configuration file: a connection string or an appSettings key.</summary>
    Public Class ClassSettings
        Public Function Read(key As String) As String
            Dim connection = ConfigurationManager.ConnectionStrings(key)
            Return If(connection Is Nothing, ConfigurationManager.AppSettings(key), connection.ConnectionString)
        End Function
    End Class

    Public Module FunctionsDataGrid
        ''' <summary>Writes the grid's visible columns, a header row and a row per grid row, to a CSV file;
        ''' a file name of Nothing asks for it, a separator of Nothing means ";".</summary>
        Public Sub ExportDGToCSV(grid As DataGridView, fileName As String, separator As String, selectedRowsOnly As Boolean)
            If fileName Is Nothing Then
                Using dialog As New SaveFileDialog With {.Filter = "CSV (*.csv)|*.csv", .DefaultExt = "csv"}
                    If dialog.ShowDialog() <> DialogResult.OK Then Exit Sub
                    fileName = dialog.FileName
                End Using
            End If
            separator = If(separator, ";")
            Dim columns = grid.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex).ToList()
            Dim lines As New List(Of String) From {String.Join(separator, columns.Select(Function(c) c.HeaderText))}
            For Each row As DataGridViewRow In grid.Rows
                If row.IsNewRow OrElse (selectedRowsOnly AndAlso Not row.Selected) Then Continue For
                lines.Add(String.Join(separator, columns.Select(Function(c) Convert.ToString(row.Cells(c.Index).FormattedValue))))
            Next
            File.WriteAllLines(fileName, lines)
        End Sub
    End Module

    Public Class FormUtility
        ''' <summary>Restores SplitterDistance from the variable and stores it whenever the splitter moves.</summary>
        Public Sub MakeSplitterCustomizable(splitContainer As SplitContainer, varName As String)
            If ExistsVarValue(varName) Then splitContainer.SplitterDistance = CInt(VarValue(varName))
            AddHandler splitContainer.SplitterMoved, Sub() SetVarValue(varName, splitContainer.SplitterDistance)
        End Sub
    End Class

    Public Class Messages
        Public Const Generell_fertig As String = "Fertig"
        Public Const Generell_Eingabe_pruefen As String = "Bitte prüfen Sie Ihre Eingabe."
    End Class

    Public Class Variablen
        Public Const BARCODE_SCANNER_SENDS_RUTURN As String = "BARCODE_SCANNER_SENDS_RUTURN"
    End Class

End Namespace

Namespace IntraSell_Net_Base.dsLagerTableAdapters

    Public Class lagerlagerbuchungTableAdapter
        Inherits TableAdapterBase

        Public Sub New()
            MyBase.New("lagerlagerbuchung")
        End Sub

        Public Function Update(dataSet As dsLager) As Integer
            Return UpdateTable(dataSet.lagerlagerbuchung)
        End Function

        Public Function Update(table As dsLager.lagerlagerbuchungDataTable) As Integer
            Return UpdateTable(table)
        End Function
    End Class

    Public Class grartikel_lagerortTableAdapter
        Inherits TableAdapterBase

        Public Sub New()
            MyBase.New("grartikel-lagerort")
        End Sub

        Public Function Update(dataSet As dsLager) As Integer
            Return UpdateTable(dataSet._grartikel_lagerort)
        End Function
    End Class

    Public Class lagerArtikelLagerbestandTableAdapter
        Inherits TableAdapterBase

        Public Sub New()
            MyBase.New("lagerArtikelLagerbestand")
        End Sub
    End Class

End Namespace

Namespace IntraSell_Net_Base.dsArtikelTableAdapters

    Public Class grArtikellisteTableAdapter
        Inherits TableAdapterBase

        Public Sub New()
            MyBase.New("grArtikelliste")
        End Sub
    End Class

    Public Class grartikelTableAdapter
        Inherits TableAdapterBase

        Public Sub New()
            MyBase.New("grartikel")
        End Sub
    End Class

End Namespace
