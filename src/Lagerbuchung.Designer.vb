Imports IntraSell_Net
Imports IntraSell_Net_Base

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Lagerbuchung
    Inherits IntraSell_Net_Base.AbstractForm

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Lagerbuchung))
        Dim StkLabel As System.Windows.Forms.Label
        Dim Label1 As System.Windows.Forms.Label
        Dim Label2 As System.Windows.Forms.Label
        Dim Label3 As System.Windows.Forms.Label
        Dim Label4 As System.Windows.Forms.Label
        Dim Label5 As System.Windows.Forms.Label
        Dim Label6 As System.Windows.Forms.Label
        Dim LieferantLabel As System.Windows.Forms.Label
        Dim Label8 As System.Windows.Forms.Label
        Dim Label9 As System.Windows.Forms.Label
        Me.Preis_NettoLabel = New System.Windows.Forms.Label()
        Me.EinbuchenButton = New System.Windows.Forms.Button()
        Me.ProtokollButton = New System.Windows.Forms.Button()
        Me.GroupBoxBewegungsart = New System.Windows.Forms.GroupBox()
        Me.LagerkostenRadioButton = New System.Windows.Forms.RadioButton()
        Me.AusgangRadioButton = New System.Windows.Forms.RadioButton()
        Me.EingangRadioButton = New System.Windows.Forms.RadioButton()
        Me.DataGridViewLagerLagerbuchung = New System.Windows.Forms.DataGridView()
        Me.IdDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VorgangstypDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.VorgangsnummerDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DatumDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Seriennr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ArtNrDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EAN = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.GrArtikellisteBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DsArtikel = New IntraSell_Net_Base.dsArtikel()
        Me.StkDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EKPreisDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LieferantNrDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LagerOrtDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GewichtBruttoDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GewichtNettoDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GewichtTaraDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EinheitenDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LagerlagerbuchungBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DsLager = New IntraSell_Net_Base.dsLager()
        Me.GrartikelBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Preis_NettoTextBox = New System.Windows.Forms.TextBox()
        Me.StkTextBox = New System.Windows.Forms.TextBox()
        Me.GewichtBrutto_TextBox = New System.Windows.Forms.TextBox()
        Me.GewichtNetto_TextBox = New System.Windows.Forms.TextBox()
        Me.GewichtTarra_TextBox = New System.Windows.Forms.TextBox()
        Me.Einheiten_TextBox = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.ArtikelControl1 = New IntraSell_Net.ArtikelControl()
        Me.SerienNrOriginal_TextBox = New System.Windows.Forms.TextBox()
        Me.ButtonPositionEinfuegen = New System.Windows.Forms.Button()
        Me.cbDruckeBarcode = New System.Windows.Forms.CheckBox()
        Me.Vorgangtyp_TextBox = New System.Windows.Forms.TextBox()
        Me.Vorgangnummer_TextBox = New System.Windows.Forms.TextBox()
        Me.LagerlagerbuchungTableAdapter = New IntraSell_Net_Base.dsLagerTableAdapters.lagerlagerbuchungTableAdapter()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.LieferantControl1 = New IntraSell_Net.LieferantControl()
        Me.LagerortControl1 = New IntraSell_Lager.LagerortControl()
        Me.Calculator1 = New IntraSell_Net.Calculator()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.LabelHintLieferant = New System.Windows.Forms.Label()
        Me.ButtonCSVImport = New System.Windows.Forms.Button()
        Me.GrartikelTableAdapter = New IntraSell_Net_Base.dsArtikelTableAdapters.grartikelTableAdapter()
        Me.GrArtikellisteTableAdapter = New IntraSell_Net_Base.dsArtikelTableAdapters.grArtikellisteTableAdapter()
        StkLabel = New System.Windows.Forms.Label()
        Label1 = New System.Windows.Forms.Label()
        Label2 = New System.Windows.Forms.Label()
        Label3 = New System.Windows.Forms.Label()
        Label4 = New System.Windows.Forms.Label()
        Label5 = New System.Windows.Forms.Label()
        Label6 = New System.Windows.Forms.Label()
        LieferantLabel = New System.Windows.Forms.Label()
        Label8 = New System.Windows.Forms.Label()
        Label9 = New System.Windows.Forms.Label()
        Me.GroupBoxBewegungsart.SuspendLayout()
        CType(Me.DataGridViewLagerLagerbuchung, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrArtikellisteBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsArtikel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LagerlagerbuchungBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsLager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrartikelBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonSchliessen
        '
        resources.ApplyResources(Me.ButtonSchliessen, "ButtonSchliessen")
        '
        'StkLabel
        '
        resources.ApplyResources(StkLabel, "StkLabel")
        StkLabel.Name = "StkLabel"
        '
        'Label1
        '
        resources.ApplyResources(Label1, "Label1")
        Label1.Name = "Label1"
        '
        'Label2
        '
        resources.ApplyResources(Label2, "Label2")
        Label2.Name = "Label2"
        '
        'Label3
        '
        resources.ApplyResources(Label3, "Label3")
        Label3.Name = "Label3"
        '
        'Label4
        '
        resources.ApplyResources(Label4, "Label4")
        Label4.Name = "Label4"
        '
        'Label5
        '
        resources.ApplyResources(Label5, "Label5")
        Label5.Name = "Label5"
        '
        'Label6
        '
        resources.ApplyResources(Label6, "Label6")
        Label6.Name = "Label6"
        '
        'LieferantLabel
        '
        resources.ApplyResources(LieferantLabel, "LieferantLabel")
        LieferantLabel.Name = "LieferantLabel"
        '
        'Label8
        '
        resources.ApplyResources(Label8, "Label8")
        Label8.Name = "Label8"
        '
        'Label9
        '
        resources.ApplyResources(Label9, "Label9")
        Label9.Name = "Label9"
        '
        'Preis_NettoLabel
        '
        resources.ApplyResources(Me.Preis_NettoLabel, "Preis_NettoLabel")
        Me.Preis_NettoLabel.Name = "Preis_NettoLabel"
        '
        'EinbuchenButton
        '
        resources.ApplyResources(Me.EinbuchenButton, "EinbuchenButton")
        Me.EinbuchenButton.Name = "EinbuchenButton"
        Me.TableLayoutPanel2.SetRowSpan(Me.EinbuchenButton, 2)
        Me.EinbuchenButton.TabStop = False
        Me.EinbuchenButton.UseVisualStyleBackColor = True
        '
        'ProtokollButton
        '
        resources.ApplyResources(Me.ProtokollButton, "ProtokollButton")
        Me.ProtokollButton.Name = "ProtokollButton"
        Me.TableLayoutPanel2.SetRowSpan(Me.ProtokollButton, 2)
        Me.ProtokollButton.TabStop = False
        Me.ProtokollButton.UseVisualStyleBackColor = True
        '
        'GroupBoxBewegungsart
        '
        Me.TableLayoutPanel2.SetColumnSpan(Me.GroupBoxBewegungsart, 2)
        Me.GroupBoxBewegungsart.Controls.Add(Me.LagerkostenRadioButton)
        Me.GroupBoxBewegungsart.Controls.Add(Me.AusgangRadioButton)
        Me.GroupBoxBewegungsart.Controls.Add(Me.EingangRadioButton)
        resources.ApplyResources(Me.GroupBoxBewegungsart, "GroupBoxBewegungsart")
        Me.GroupBoxBewegungsart.Name = "GroupBoxBewegungsart"
        Me.GroupBoxBewegungsart.TabStop = False
        '
        'LagerkostenRadioButton
        '
        resources.ApplyResources(Me.LagerkostenRadioButton, "LagerkostenRadioButton")
        Me.LagerkostenRadioButton.Name = "LagerkostenRadioButton"
        Me.LagerkostenRadioButton.TabStop = True
        Me.LagerkostenRadioButton.UseVisualStyleBackColor = True
        '
        'AusgangRadioButton
        '
        resources.ApplyResources(Me.AusgangRadioButton, "AusgangRadioButton")
        Me.AusgangRadioButton.Name = "AusgangRadioButton"
        Me.AusgangRadioButton.TabStop = True
        Me.AusgangRadioButton.UseVisualStyleBackColor = True
        '
        'EingangRadioButton
        '
        resources.ApplyResources(Me.EingangRadioButton, "EingangRadioButton")
        Me.EingangRadioButton.Checked = True
        Me.EingangRadioButton.Name = "EingangRadioButton"
        Me.EingangRadioButton.TabStop = True
        Me.EingangRadioButton.UseVisualStyleBackColor = True
        '
        'DataGridViewLagerLagerbuchung
        '
        resources.ApplyResources(Me.DataGridViewLagerLagerbuchung, "DataGridViewLagerLagerbuchung")
        Me.DataGridViewLagerLagerbuchung.AutoGenerateColumns = False
        Me.DataGridViewLagerLagerbuchung.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewLagerLagerbuchung.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdDataGridViewTextBoxColumn, Me.VorgangstypDataGridViewTextBoxColumn, Me.VorgangsnummerDataGridViewTextBoxColumn, Me.DatumDataGridViewTextBoxColumn, Me.Seriennr, Me.ArtNrDataGridViewTextBoxColumn, Me.EAN, Me.StkDataGridViewTextBoxColumn, Me.EKPreisDataGridViewTextBoxColumn, Me.LieferantNrDataGridViewTextBoxColumn, Me.LagerOrtDataGridViewTextBoxColumn, Me.GewichtBruttoDataGridViewTextBoxColumn, Me.GewichtNettoDataGridViewTextBoxColumn, Me.GewichtTaraDataGridViewTextBoxColumn, Me.EinheitenDataGridViewTextBoxColumn})
        Me.DataGridViewLagerLagerbuchung.DataSource = Me.LagerlagerbuchungBindingSource
        Me.DataGridViewLagerLagerbuchung.Name = "DataGridViewLagerLagerbuchung"
        Me.DataGridViewLagerLagerbuchung.RowTemplate.Height = 35
        '
        'IdDataGridViewTextBoxColumn
        '
        Me.IdDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.IdDataGridViewTextBoxColumn.DataPropertyName = "Id"
        resources.ApplyResources(Me.IdDataGridViewTextBoxColumn, "IdDataGridViewTextBoxColumn")
        Me.IdDataGridViewTextBoxColumn.Name = "IdDataGridViewTextBoxColumn"
        '
        'VorgangstypDataGridViewTextBoxColumn
        '
        Me.VorgangstypDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.VorgangstypDataGridViewTextBoxColumn.DataPropertyName = "Vorgangstyp"
        Me.VorgangstypDataGridViewTextBoxColumn.FillWeight = 50.0!
        resources.ApplyResources(Me.VorgangstypDataGridViewTextBoxColumn, "VorgangstypDataGridViewTextBoxColumn")
        Me.VorgangstypDataGridViewTextBoxColumn.Items.AddRange(New Object() {"LE", "LA"})
        Me.VorgangstypDataGridViewTextBoxColumn.Name = "VorgangstypDataGridViewTextBoxColumn"
        Me.VorgangstypDataGridViewTextBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.VorgangstypDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'VorgangsnummerDataGridViewTextBoxColumn
        '
        Me.VorgangsnummerDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.VorgangsnummerDataGridViewTextBoxColumn.DataPropertyName = "Vorgangsnummer"
        resources.ApplyResources(Me.VorgangsnummerDataGridViewTextBoxColumn, "VorgangsnummerDataGridViewTextBoxColumn")
        Me.VorgangsnummerDataGridViewTextBoxColumn.Name = "VorgangsnummerDataGridViewTextBoxColumn"
        '
        'DatumDataGridViewTextBoxColumn
        '
        Me.DatumDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DatumDataGridViewTextBoxColumn.DataPropertyName = "Datum"
        resources.ApplyResources(Me.DatumDataGridViewTextBoxColumn, "DatumDataGridViewTextBoxColumn")
        Me.DatumDataGridViewTextBoxColumn.Name = "DatumDataGridViewTextBoxColumn"
        '
        'Seriennr
        '
        Me.Seriennr.DataPropertyName = "Seriennr"
        resources.ApplyResources(Me.Seriennr, "Seriennr")
        Me.Seriennr.Name = "Seriennr"
        '
        'ArtNrDataGridViewTextBoxColumn
        '
        Me.ArtNrDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ArtNrDataGridViewTextBoxColumn.DataPropertyName = "ArtNr"
        Me.ArtNrDataGridViewTextBoxColumn.FillWeight = 75.0!
        resources.ApplyResources(Me.ArtNrDataGridViewTextBoxColumn, "ArtNrDataGridViewTextBoxColumn")
        Me.ArtNrDataGridViewTextBoxColumn.Name = "ArtNrDataGridViewTextBoxColumn"
        '
        'EAN
        '
        Me.EAN.DataPropertyName = "ArtNr"
        Me.EAN.DataSource = Me.GrArtikellisteBindingSource
        Me.EAN.DisplayMember = "EANBezeichung"
        Me.EAN.FillWeight = 200.0!
        resources.ApplyResources(Me.EAN, "EAN")
        Me.EAN.Name = "EAN"
        Me.EAN.ReadOnly = True
        Me.EAN.ValueMember = "ArtNr"
        '
        'GrArtikellisteBindingSource
        '
        Me.GrArtikellisteBindingSource.DataMember = "grArtikelliste"
        Me.GrArtikellisteBindingSource.DataSource = Me.DsArtikel
        '
        'DsArtikel
        '
        Me.DsArtikel.DataSetName = "dsArtikel"
        Me.DsArtikel.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'StkDataGridViewTextBoxColumn
        '
        Me.StkDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.StkDataGridViewTextBoxColumn.DataPropertyName = "Stk"
        resources.ApplyResources(Me.StkDataGridViewTextBoxColumn, "StkDataGridViewTextBoxColumn")
        Me.StkDataGridViewTextBoxColumn.Name = "StkDataGridViewTextBoxColumn"
        '
        'EKPreisDataGridViewTextBoxColumn
        '
        Me.EKPreisDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.EKPreisDataGridViewTextBoxColumn.DataPropertyName = "EKPreis"
        resources.ApplyResources(Me.EKPreisDataGridViewTextBoxColumn, "EKPreisDataGridViewTextBoxColumn")
        Me.EKPreisDataGridViewTextBoxColumn.Name = "EKPreisDataGridViewTextBoxColumn"
        '
        'LieferantNrDataGridViewTextBoxColumn
        '
        Me.LieferantNrDataGridViewTextBoxColumn.DataPropertyName = "LieferantNr"
        resources.ApplyResources(Me.LieferantNrDataGridViewTextBoxColumn, "LieferantNrDataGridViewTextBoxColumn")
        Me.LieferantNrDataGridViewTextBoxColumn.Name = "LieferantNrDataGridViewTextBoxColumn"
        '
        'LagerOrtDataGridViewTextBoxColumn
        '
        Me.LagerOrtDataGridViewTextBoxColumn.DataPropertyName = "LagerOrt"
        resources.ApplyResources(Me.LagerOrtDataGridViewTextBoxColumn, "LagerOrtDataGridViewTextBoxColumn")
        Me.LagerOrtDataGridViewTextBoxColumn.Name = "LagerOrtDataGridViewTextBoxColumn"
        '
        'GewichtBruttoDataGridViewTextBoxColumn
        '
        Me.GewichtBruttoDataGridViewTextBoxColumn.DataPropertyName = "GewichtBrutto"
        resources.ApplyResources(Me.GewichtBruttoDataGridViewTextBoxColumn, "GewichtBruttoDataGridViewTextBoxColumn")
        Me.GewichtBruttoDataGridViewTextBoxColumn.Name = "GewichtBruttoDataGridViewTextBoxColumn"
        '
        'GewichtNettoDataGridViewTextBoxColumn
        '
        Me.GewichtNettoDataGridViewTextBoxColumn.DataPropertyName = "GewichtNetto"
        resources.ApplyResources(Me.GewichtNettoDataGridViewTextBoxColumn, "GewichtNettoDataGridViewTextBoxColumn")
        Me.GewichtNettoDataGridViewTextBoxColumn.Name = "GewichtNettoDataGridViewTextBoxColumn"
        '
        'GewichtTaraDataGridViewTextBoxColumn
        '
        Me.GewichtTaraDataGridViewTextBoxColumn.DataPropertyName = "GewichtTara"
        resources.ApplyResources(Me.GewichtTaraDataGridViewTextBoxColumn, "GewichtTaraDataGridViewTextBoxColumn")
        Me.GewichtTaraDataGridViewTextBoxColumn.Name = "GewichtTaraDataGridViewTextBoxColumn"
        '
        'EinheitenDataGridViewTextBoxColumn
        '
        Me.EinheitenDataGridViewTextBoxColumn.DataPropertyName = "Einheiten"
        resources.ApplyResources(Me.EinheitenDataGridViewTextBoxColumn, "EinheitenDataGridViewTextBoxColumn")
        Me.EinheitenDataGridViewTextBoxColumn.Name = "EinheitenDataGridViewTextBoxColumn"
        '
        'LagerlagerbuchungBindingSource
        '
        Me.LagerlagerbuchungBindingSource.DataMember = "lagerlagerbuchung"
        Me.LagerlagerbuchungBindingSource.DataSource = Me.DsLager
        '
        'DsLager
        '
        Me.DsLager.DataSetName = "dsLager"
        Me.DsLager.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GrartikelBindingSource
        '
        Me.GrartikelBindingSource.DataMember = "grartikel"
        Me.GrartikelBindingSource.DataSource = Me.DsArtikel
        '
        'Preis_NettoTextBox
        '
        Me.Preis_NettoTextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Preis_NettoTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.LagerlagerbuchungBindingSource, "EKPreis", True))
        resources.ApplyResources(Me.Preis_NettoTextBox, "Preis_NettoTextBox")
        Me.Preis_NettoTextBox.Name = "Preis_NettoTextBox"
        '
        'StkTextBox
        '
        Me.StkTextBox.BackColor = System.Drawing.Color.LemonChiffon
        Me.StkTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.LagerlagerbuchungBindingSource, "Stk", True))
        resources.ApplyResources(Me.StkTextBox, "StkTextBox")
        Me.StkTextBox.Name = "StkTextBox"
        Me.ToolTip1.SetToolTip(Me.StkTextBox, resources.GetString("StkTextBox.ToolTip"))
        '
        'GewichtBrutto_TextBox
        '
        Me.GewichtBrutto_TextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GewichtBrutto_TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.LagerlagerbuchungBindingSource, "GewichtBrutto", True))
        resources.ApplyResources(Me.GewichtBrutto_TextBox, "GewichtBrutto_TextBox")
        Me.GewichtBrutto_TextBox.Name = "GewichtBrutto_TextBox"
        '
        'GewichtNetto_TextBox
        '
        Me.GewichtNetto_TextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GewichtNetto_TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.LagerlagerbuchungBindingSource, "GewichtNetto", True))
        resources.ApplyResources(Me.GewichtNetto_TextBox, "GewichtNetto_TextBox")
        Me.GewichtNetto_TextBox.Name = "GewichtNetto_TextBox"
        '
        'GewichtTarra_TextBox
        '
        Me.GewichtTarra_TextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GewichtTarra_TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.LagerlagerbuchungBindingSource, "GewichtTara", True))
        resources.ApplyResources(Me.GewichtTarra_TextBox, "GewichtTarra_TextBox")
        Me.GewichtTarra_TextBox.Name = "GewichtTarra_TextBox"
        '
        'Einheiten_TextBox
        '
        Me.Einheiten_TextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Einheiten_TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.LagerlagerbuchungBindingSource, "Einheiten", True))
        resources.ApplyResources(Me.Einheiten_TextBox, "Einheiten_TextBox")
        Me.Einheiten_TextBox.Name = "Einheiten_TextBox"
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.ArtikelControl1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Label5, 7, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Einheiten_TextBox, 7, 1)
        Me.TableLayoutPanel1.Controls.Add(Label1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.StkTextBox, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Label4, 6, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.GewichtTarra_TextBox, 6, 1)
        Me.TableLayoutPanel1.Controls.Add(StkLabel, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Preis_NettoLabel, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Label3, 5, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.GewichtNetto_TextBox, 5, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Preis_NettoTextBox, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.GewichtBrutto_TextBox, 4, 1)
        Me.TableLayoutPanel1.Controls.Add(Label2, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Label6, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.SerienNrOriginal_TextBox, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.ButtonPositionEinfuegen, 8, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'ArtikelControl1
        '
        Me.ArtikelControl1.ArtNr = 0
        Me.ArtikelControl1.BackColor = System.Drawing.Color.LemonChiffon
        Me.ArtikelControl1.DataBindings.Add(New System.Windows.Forms.Binding("ArtNr", Me.LagerlagerbuchungBindingSource, "ArtNr", True))
        resources.ApplyResources(Me.ArtikelControl1, "ArtikelControl1")
        Me.ArtikelControl1.Name = "ArtikelControl1"
        Me.ArtikelControl1.ShowAddNew = True
        Me.ArtikelControl1.ShowArtikelSelectorButton = True
        Me.ArtikelControl1.ShowDetailsButton = True
        Me.ToolTip1.SetToolTip(Me.ArtikelControl1, resources.GetString("ArtikelControl1.ToolTip"))
        '
        'SerienNrOriginal_TextBox
        '
        Me.SerienNrOriginal_TextBox.BackColor = System.Drawing.Color.LemonChiffon
        Me.SerienNrOriginal_TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.LagerlagerbuchungBindingSource, "Seriennr", True))
        resources.ApplyResources(Me.SerienNrOriginal_TextBox, "SerienNrOriginal_TextBox")
        Me.SerienNrOriginal_TextBox.Name = "SerienNrOriginal_TextBox"
        '
        'ButtonPositionEinfuegen
        '
        resources.ApplyResources(Me.ButtonPositionEinfuegen, "ButtonPositionEinfuegen")
        Me.ButtonPositionEinfuegen.Name = "ButtonPositionEinfuegen"
        Me.TableLayoutPanel1.SetRowSpan(Me.ButtonPositionEinfuegen, 2)
        Me.ButtonPositionEinfuegen.UseVisualStyleBackColor = True
        '
        'cbDruckeBarcode
        '
        resources.ApplyResources(Me.cbDruckeBarcode, "cbDruckeBarcode")
        Me.cbDruckeBarcode.Name = "cbDruckeBarcode"
        Me.cbDruckeBarcode.UseVisualStyleBackColor = True
        '
        'Vorgangtyp_TextBox
        '
        Me.Vorgangtyp_TextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Vorgangtyp_TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.LagerlagerbuchungBindingSource, "Vorgangstyp", True))
        resources.ApplyResources(Me.Vorgangtyp_TextBox, "Vorgangtyp_TextBox")
        Me.Vorgangtyp_TextBox.Name = "Vorgangtyp_TextBox"
        '
        'Vorgangnummer_TextBox
        '
        Me.Vorgangnummer_TextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Vorgangnummer_TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.LagerlagerbuchungBindingSource, "Vorgangsnummer", True))
        resources.ApplyResources(Me.Vorgangnummer_TextBox, "Vorgangnummer_TextBox")
        Me.Vorgangnummer_TextBox.Name = "Vorgangnummer_TextBox"
        '
        'LagerlagerbuchungTableAdapter
        '
        Me.LagerlagerbuchungTableAdapter.ClearBeforeFill = True
        '
        'LieferantControl1
        '
        Me.LieferantControl1.DataBindings.Add(New System.Windows.Forms.Binding("IDNR", Me.LagerlagerbuchungBindingSource, "LieferantNr", True))
        resources.ApplyResources(Me.LieferantControl1, "LieferantControl1")
        Me.LieferantControl1.IDNR = 0
        Me.LieferantControl1.Name = "LieferantControl1"
        Me.LieferantControl1.ShowAddNew = True
        Me.LieferantControl1.ShowObjektSelectorButton = True
        '
        'LagerortControl1
        '
        Me.LagerortControl1.DataBindings.Add(New System.Windows.Forms.Binding("LagerNr", Me.LagerlagerbuchungBindingSource, "LagerOrt", True))
        resources.ApplyResources(Me.LagerortControl1, "LagerortControl1")
        Me.LagerortControl1.LagerNr = 0
        Me.LagerortControl1.Name = "LagerortControl1"
        '
        'Calculator1
        '
        Me.Calculator1.Kurs = 2D
        resources.ApplyResources(Me.Calculator1, "Calculator1")
        Me.Calculator1.Name = "Calculator1"
        Me.Calculator1.TextBoxMoney = Me.Preis_NettoTextBox
        '
        'TableLayoutPanel2
        '
        resources.ApplyResources(Me.TableLayoutPanel2, "TableLayoutPanel2")
        Me.TableLayoutPanel2.Controls.Add(Label8, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(LieferantLabel, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Label9, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.Calculator1, 2, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.cbDruckeBarcode, 1, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.LagerortControl1, 1, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.EinbuchenButton, 3, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.ProtokollButton, 3, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.LieferantControl1, 1, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.FlowLayoutPanel1, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.GroupBoxBewegungsart, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.LabelHintLieferant, 2, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.ButtonCSVImport, 3, 4)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.Vorgangtyp_TextBox)
        Me.FlowLayoutPanel1.Controls.Add(Me.Vorgangnummer_TextBox)
        resources.ApplyResources(Me.FlowLayoutPanel1, "FlowLayoutPanel1")
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        '
        'LabelHintLieferant
        '
        resources.ApplyResources(Me.LabelHintLieferant, "LabelHintLieferant")
        Me.LabelHintLieferant.ForeColor = System.Drawing.Color.Red
        Me.LabelHintLieferant.Name = "LabelHintLieferant"
        '
        'ButtonCSVImport
        '
        resources.ApplyResources(Me.ButtonCSVImport, "ButtonCSVImport")
        Me.ButtonCSVImport.Name = "ButtonCSVImport"
        Me.ButtonCSVImport.UseVisualStyleBackColor = True
        '
        'GrartikelTableAdapter
        '
        Me.GrartikelTableAdapter.ClearBeforeFill = True
        '
        'GrArtikellisteTableAdapter
        '
        Me.GrArtikellisteTableAdapter.ClearBeforeFill = True
        '
        'Lagerbuchung
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.DataGridViewLagerLagerbuchung)
        Me.Name = "Lagerbuchung"
        Me.Controls.SetChildIndex(Me.ButtonSchliessen, 0)
        Me.Controls.SetChildIndex(Me.DataGridViewLagerLagerbuchung, 0)
        Me.Controls.SetChildIndex(Me.TableLayoutPanel1, 0)
        Me.Controls.SetChildIndex(Me.TableLayoutPanel2, 0)
        Me.GroupBoxBewegungsart.ResumeLayout(False)
        Me.GroupBoxBewegungsart.PerformLayout()
        CType(Me.DataGridViewLagerLagerbuchung, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrArtikellisteBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsArtikel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LagerlagerbuchungBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsLager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrartikelBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ProtokollButton As Button
    Friend WithEvents GroupBoxBewegungsart As GroupBox
    Friend WithEvents DsLager As dsLager
    Friend WithEvents LagerlagerbuchungBindingSource As BindingSource
    Friend WithEvents LagerlagerbuchungTableAdapter As dsLagerTableAdapters.lagerlagerbuchungTableAdapter
    Friend WithEvents GewichtBrutto_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents GewichtNetto_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents GewichtTarra_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Einheiten_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Vorgangtyp_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Vorgangnummer_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Preis_NettoLabel As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents DsArtikel As dsArtikel
    Friend WithEvents GrartikelBindingSource As BindingSource
    Friend WithEvents GrartikelTableAdapter As dsArtikelTableAdapters.grartikelTableAdapter
    Friend WithEvents GrArtikellisteBindingSource As BindingSource
    Friend WithEvents GrArtikellisteTableAdapter As dsArtikelTableAdapters.grArtikellisteTableAdapter
    Friend WithEvents Calculator1 As Calculator
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents FlowLayoutPanel1 As FlowLayoutPanel
    Friend WithEvents LabelHintLieferant As Label
    Friend WithEvents ButtonCSVImport As Button
    Friend WithEvents IdDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents VorgangstypDataGridViewTextBoxColumn As DataGridViewComboBoxColumn
    Friend WithEvents VorgangsnummerDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents DatumDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents Seriennr As DataGridViewTextBoxColumn
    Friend WithEvents ArtNrDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents EAN As DataGridViewComboBoxColumn
    Friend WithEvents StkDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents EKPreisDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents LieferantNrDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents LagerOrtDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents GewichtBruttoDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents GewichtNettoDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents GewichtTaraDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents EinheitenDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Public WithEvents LagerkostenRadioButton As RadioButton
    Public WithEvents AusgangRadioButton As RadioButton
    Public WithEvents EingangRadioButton As RadioButton
    Public WithEvents ArtikelControl1 As ArtikelControl
    Public WithEvents Preis_NettoTextBox As TextBox
    Public WithEvents StkTextBox As TextBox
    Public WithEvents ButtonPositionEinfuegen As Button
    Public WithEvents SerienNrOriginal_TextBox As TextBox
    Public WithEvents cbDruckeBarcode As CheckBox
    Public WithEvents LagerortControl1 As LagerortControl
    Public WithEvents EinbuchenButton As Button
    Public WithEvents DataGridViewLagerLagerbuchung As DataGridView
    Public WithEvents LieferantControl1 As LieferantControl
End Class
