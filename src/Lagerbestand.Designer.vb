<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Lagerbestand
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
        Dim SetArtikelLabel As System.Windows.Forms.Label
        Dim PreisATSCellStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Lagerbestand))
        Me.FilterButton = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PreisVonTextBox = New System.Windows.Forms.TextBox()
        Me.PreisBisTextBox = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.OfAdressenlisteDataGridView = New System.Windows.Forms.DataGridView()
        Me.ArtNrDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EANDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BezeichnungDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KategorieDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LagerOrtDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PreisATS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LagerBestandDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ReserviertStkDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MaxStkDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FehlendeStkDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AktuellerWertDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LagerKostenDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DatumDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EinheitenDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GewichtBruttoDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GewichtNettoDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GewichtTaraDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LagerArtikelLagerbestandBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DsLager = New IntraSell_Net_Base.dsLager()
        Me.SplitContainer = New System.Windows.Forms.SplitContainer()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnReportInventurliste = New System.Windows.Forms.Button()
        Me.LagerortControl1 = New IntraSell_Lager.LagerortControl()
        Me.SeriennummerCheckBox = New System.Windows.Forms.CheckBox()
        Me.ProduktAktivOnlineCheckBox = New System.Windows.Forms.CheckBox()
        Me.NichtBestellbarCheckBox = New System.Windows.Forms.CheckBox()
        Me.ProduktAktivCheckBox = New System.Windows.Forms.CheckBox()
        Me.SetArtikelCheckBox = New System.Windows.Forms.CheckBox()
        Me.LagerArtikelCheckBox = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ArtikelControl1 = New IntraSell_Net.ArtikelControl()
        Me.BezeichnungTextBox = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ArtikelKategorieControl1 = New IntraSell_Net.ArtikelKategorieControl()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.LagerArtikelLagerbestandTableAdapter = New IntraSell_Net_Base.dsLagerTableAdapters.lagerArtikelLagerbestandTableAdapter()
        SetArtikelLabel = New System.Windows.Forms.Label()
        CType(Me.OfAdressenlisteDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LagerArtikelLagerbestandBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsLager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer.Panel1.SuspendLayout()
        Me.SplitContainer.Panel2.SuspendLayout()
        Me.SplitContainer.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonSchliessen
        '
        Me.ButtonSchliessen.Location = New System.Drawing.Point(935, 659)
        '
        'SetArtikelLabel
        '
        SetArtikelLabel.AutoSize = True
        SetArtikelLabel.Location = New System.Drawing.Point(157, 169)
        SetArtikelLabel.Name = "SetArtikelLabel"
        SetArtikelLabel.Size = New System.Drawing.Size(0, 13)
        SetArtikelLabel.TabIndex = 70
        '
        'FilterButton
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.FilterButton, 2)
        Me.FilterButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FilterButton.Image = CType(resources.GetObject("FilterButton.Image"), System.Drawing.Image)
        Me.FilterButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.FilterButton.Location = New System.Drawing.Point(3, 333)
        Me.FilterButton.Name = "FilterButton"
        Me.FilterButton.Size = New System.Drawing.Size(225, 34)
        Me.FilterButton.TabIndex = 11
        Me.FilterButton.Text = "Filter anwenden"
        Me.FilterButton.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 120)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(33, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Preis:"
        '
        'PreisVonTextBox
        '
        Me.PreisVonTextBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PreisVonTextBox.Location = New System.Drawing.Point(3, 3)
        Me.PreisVonTextBox.Name = "PreisVonTextBox"
        Me.PreisVonTextBox.Size = New System.Drawing.Size(77, 20)
        Me.PreisVonTextBox.TabIndex = 3
        '
        'PreisBisTextBox
        '
        Me.PreisBisTextBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PreisBisTextBox.Location = New System.Drawing.Point(86, 3)
        Me.PreisBisTextBox.Name = "PreisBisTextBox"
        Me.PreisBisTextBox.Size = New System.Drawing.Size(78, 20)
        Me.PreisBisTextBox.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(138, 132)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(10, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "-"
        '
        'OfAdressenlisteDataGridView
        '
        Me.OfAdressenlisteDataGridView.AllowUserToAddRows = False
        Me.OfAdressenlisteDataGridView.AllowUserToDeleteRows = False
        Me.OfAdressenlisteDataGridView.AllowUserToOrderColumns = True
        Me.OfAdressenlisteDataGridView.AutoGenerateColumns = False
        Me.OfAdressenlisteDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ArtNrDataGridViewTextBoxColumn, Me.EANDataGridViewTextBoxColumn, Me.BezeichnungDataGridViewTextBoxColumn, Me.KategorieDataGridViewTextBoxColumn, Me.LagerOrtDataGridViewTextBoxColumn, Me.PreisATS, Me.LagerBestandDataGridViewTextBoxColumn, Me.ReserviertStkDataGridViewTextBoxColumn, Me.MaxStkDataGridViewTextBoxColumn, Me.FehlendeStkDataGridViewTextBoxColumn, Me.AktuellerWertDataGridViewTextBoxColumn, Me.LagerKostenDataGridViewTextBoxColumn, Me.DatumDataGridViewTextBoxColumn, Me.EinheitenDataGridViewTextBoxColumn, Me.GewichtBruttoDataGridViewTextBoxColumn, Me.GewichtNettoDataGridViewTextBoxColumn, Me.GewichtTaraDataGridViewTextBoxColumn})
        Me.OfAdressenlisteDataGridView.DataSource = Me.LagerArtikelLagerbestandBindingSource
        Me.OfAdressenlisteDataGridView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.OfAdressenlisteDataGridView.Location = New System.Drawing.Point(0, 0)
        Me.OfAdressenlisteDataGridView.Name = "OfAdressenlisteDataGridView"
        Me.OfAdressenlisteDataGridView.ReadOnly = True
        Me.OfAdressenlisteDataGridView.Size = New System.Drawing.Size(771, 723)
        Me.OfAdressenlisteDataGridView.TabIndex = 6
        '
        'ArtNrDataGridViewTextBoxColumn
        '
        Me.ArtNrDataGridViewTextBoxColumn.DataPropertyName = "ArtNr"
        Me.ArtNrDataGridViewTextBoxColumn.HeaderText = "ArtNr"
        Me.ArtNrDataGridViewTextBoxColumn.Name = "ArtNrDataGridViewTextBoxColumn"
        Me.ArtNrDataGridViewTextBoxColumn.ReadOnly = True
        Me.ArtNrDataGridViewTextBoxColumn.Width = 50
        '
        'EANDataGridViewTextBoxColumn
        '
        Me.EANDataGridViewTextBoxColumn.DataPropertyName = "EAN"
        Me.EANDataGridViewTextBoxColumn.HeaderText = "EAN"
        Me.EANDataGridViewTextBoxColumn.Name = "EANDataGridViewTextBoxColumn"
        Me.EANDataGridViewTextBoxColumn.ReadOnly = True
        Me.EANDataGridViewTextBoxColumn.Width = 50
        '
        'BezeichnungDataGridViewTextBoxColumn
        '
        Me.BezeichnungDataGridViewTextBoxColumn.DataPropertyName = "Bezeichnung"
        Me.BezeichnungDataGridViewTextBoxColumn.HeaderText = "Bezeichnung"
        Me.BezeichnungDataGridViewTextBoxColumn.Name = "BezeichnungDataGridViewTextBoxColumn"
        Me.BezeichnungDataGridViewTextBoxColumn.ReadOnly = True
        '
        'KategorieDataGridViewTextBoxColumn
        '
        Me.KategorieDataGridViewTextBoxColumn.DataPropertyName = "Kategorie"
        Me.KategorieDataGridViewTextBoxColumn.HeaderText = "Kategorie"
        Me.KategorieDataGridViewTextBoxColumn.Name = "KategorieDataGridViewTextBoxColumn"
        Me.KategorieDataGridViewTextBoxColumn.ReadOnly = True
        '
        'LagerOrtDataGridViewTextBoxColumn
        '
        Me.LagerOrtDataGridViewTextBoxColumn.DataPropertyName = "LagerOrt"
        Me.LagerOrtDataGridViewTextBoxColumn.HeaderText = "Lagerort"
        Me.LagerOrtDataGridViewTextBoxColumn.Name = "LagerOrtDataGridViewTextBoxColumn"
        Me.LagerOrtDataGridViewTextBoxColumn.ReadOnly = True
        Me.LagerOrtDataGridViewTextBoxColumn.Width = 75
        '
        'PreisATS
        '
        Me.PreisATS.DataPropertyName = "PreisATS"
        PreisATSCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        PreisATSCellStyle.Format = "C2"
        PreisATSCellStyle.NullValue = Nothing
        Me.PreisATS.DefaultCellStyle = PreisATSCellStyle
        Me.PreisATS.HeaderText = "Preis"
        Me.PreisATS.Name = "PreisATS"
        Me.PreisATS.ReadOnly = True
        '
        'LagerBestandDataGridViewTextBoxColumn
        '
        Me.LagerBestandDataGridViewTextBoxColumn.DataPropertyName = "LagerBestand"
        Me.LagerBestandDataGridViewTextBoxColumn.HeaderText = "Lager Bestand"
        Me.LagerBestandDataGridViewTextBoxColumn.Name = "LagerBestandDataGridViewTextBoxColumn"
        Me.LagerBestandDataGridViewTextBoxColumn.ReadOnly = True
        '
        'ReserviertStkDataGridViewTextBoxColumn
        '
        Me.ReserviertStkDataGridViewTextBoxColumn.DataPropertyName = "ReserviertStk"
        Me.ReserviertStkDataGridViewTextBoxColumn.HeaderText = "Reserviert Stk"
        Me.ReserviertStkDataGridViewTextBoxColumn.Name = "ReserviertStkDataGridViewTextBoxColumn"
        Me.ReserviertStkDataGridViewTextBoxColumn.ReadOnly = True
        '
        'MaxStkDataGridViewTextBoxColumn
        '
        Me.MaxStkDataGridViewTextBoxColumn.DataPropertyName = "MaxStk"
        Me.MaxStkDataGridViewTextBoxColumn.HeaderText = "Max Stk"
        Me.MaxStkDataGridViewTextBoxColumn.Name = "MaxStkDataGridViewTextBoxColumn"
        Me.MaxStkDataGridViewTextBoxColumn.ReadOnly = True
        '
        'FehlendeStkDataGridViewTextBoxColumn
        '
        Me.FehlendeStkDataGridViewTextBoxColumn.DataPropertyName = "FehlendeStk"
        Me.FehlendeStkDataGridViewTextBoxColumn.HeaderText = "Fehlende Stk"
        Me.FehlendeStkDataGridViewTextBoxColumn.Name = "FehlendeStkDataGridViewTextBoxColumn"
        Me.FehlendeStkDataGridViewTextBoxColumn.ReadOnly = True
        '
        'AktuellerWertDataGridViewTextBoxColumn
        '
        Me.AktuellerWertDataGridViewTextBoxColumn.DataPropertyName = "AktuellerWert"
        Me.AktuellerWertDataGridViewTextBoxColumn.HeaderText = "Aktueller Wert"
        Me.AktuellerWertDataGridViewTextBoxColumn.Name = "AktuellerWertDataGridViewTextBoxColumn"
        Me.AktuellerWertDataGridViewTextBoxColumn.ReadOnly = True
        '
        'LagerKostenDataGridViewTextBoxColumn
        '
        Me.LagerKostenDataGridViewTextBoxColumn.DataPropertyName = "LagerKosten"
        Me.LagerKostenDataGridViewTextBoxColumn.HeaderText = "Lagerkosten"
        Me.LagerKostenDataGridViewTextBoxColumn.Name = "LagerKostenDataGridViewTextBoxColumn"
        Me.LagerKostenDataGridViewTextBoxColumn.ReadOnly = True
        '
        'DatumDataGridViewTextBoxColumn
        '
        Me.DatumDataGridViewTextBoxColumn.DataPropertyName = "Datum"
        Me.DatumDataGridViewTextBoxColumn.HeaderText = "Datum"
        Me.DatumDataGridViewTextBoxColumn.Name = "DatumDataGridViewTextBoxColumn"
        Me.DatumDataGridViewTextBoxColumn.ReadOnly = True
        '
        'EinheitenDataGridViewTextBoxColumn
        '
        Me.EinheitenDataGridViewTextBoxColumn.DataPropertyName = "Einheiten"
        Me.EinheitenDataGridViewTextBoxColumn.HeaderText = "Einheiten"
        Me.EinheitenDataGridViewTextBoxColumn.Name = "EinheitenDataGridViewTextBoxColumn"
        Me.EinheitenDataGridViewTextBoxColumn.ReadOnly = True
        '
        'GewichtBruttoDataGridViewTextBoxColumn
        '
        Me.GewichtBruttoDataGridViewTextBoxColumn.DataPropertyName = "GewichtBrutto"
        Me.GewichtBruttoDataGridViewTextBoxColumn.HeaderText = "GewichtBrutto"
        Me.GewichtBruttoDataGridViewTextBoxColumn.Name = "GewichtBruttoDataGridViewTextBoxColumn"
        Me.GewichtBruttoDataGridViewTextBoxColumn.ReadOnly = True
        '
        'GewichtNettoDataGridViewTextBoxColumn
        '
        Me.GewichtNettoDataGridViewTextBoxColumn.DataPropertyName = "GewichtNetto"
        Me.GewichtNettoDataGridViewTextBoxColumn.HeaderText = "GewichtNetto"
        Me.GewichtNettoDataGridViewTextBoxColumn.Name = "GewichtNettoDataGridViewTextBoxColumn"
        Me.GewichtNettoDataGridViewTextBoxColumn.ReadOnly = True
        '
        'GewichtTaraDataGridViewTextBoxColumn
        '
        Me.GewichtTaraDataGridViewTextBoxColumn.DataPropertyName = "GewichtTara"
        Me.GewichtTaraDataGridViewTextBoxColumn.HeaderText = "GewichtTara"
        Me.GewichtTaraDataGridViewTextBoxColumn.Name = "GewichtTaraDataGridViewTextBoxColumn"
        Me.GewichtTaraDataGridViewTextBoxColumn.ReadOnly = True
        '
        'LagerArtikelLagerbestandBindingSource
        '
        Me.LagerArtikelLagerbestandBindingSource.DataMember = "lagerArtikelLagerbestand"
        Me.LagerArtikelLagerbestandBindingSource.DataSource = Me.DsLager
        '
        'DsLager
        '
        Me.DsLager.DataSetName = "dsLager"
        Me.DsLager.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'SplitContainer
        '
        Me.SplitContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer.Location = New System.Drawing.Point(0, 39)
        Me.SplitContainer.Name = "SplitContainer"
        '
        'SplitContainer.Panel1
        '
        Me.SplitContainer.Panel1.Controls.Add(Me.TableLayoutPanel1)
        Me.SplitContainer.Panel1.Controls.Add(SetArtikelLabel)
        Me.SplitContainer.Panel1.Controls.Add(Me.Label2)
        '
        'SplitContainer.Panel2
        '
        Me.SplitContainer.Panel2.Controls.Add(Me.OfAdressenlisteDataGridView)
        Me.SplitContainer.Size = New System.Drawing.Size(1008, 723)
        Me.SplitContainer.SplitterDistance = 233
        Me.SplitContainer.TabIndex = 11
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnReportInventurliste, 0, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.LagerortControl1, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.SeriennummerCheckBox, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.FilterButton, 0, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.ProduktAktivOnlineCheckBox, 1, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.NichtBestellbarCheckBox, 1, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.ProduktAktivCheckBox, 1, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.SetArtikelCheckBox, 1, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.LagerArtikelCheckBox, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label7, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.ArtikelControl1, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.BezeichnungTextBox, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label6, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.ArtikelKategorieControl1, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 1, 4)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 3)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 13
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090908!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090908!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090908!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090908!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090908!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090908!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090908!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090908!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090908!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090908!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090908!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(231, 415)
        Me.TableLayoutPanel1.TabIndex = 80
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(49, 13)
        Me.Label3.TabIndex = 78
        Me.Label3.Text = "Lagerort:"
        '
        'btnReportInventurliste
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.btnReportInventurliste, 2)
        Me.btnReportInventurliste.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnReportInventurliste.Image = CType(resources.GetObject("btnReportInventurliste.Image"), System.Drawing.Image)
        Me.btnReportInventurliste.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnReportInventurliste.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnReportInventurliste.Location = New System.Drawing.Point(3, 373)
        Me.btnReportInventurliste.Name = "btnReportInventurliste"
        Me.btnReportInventurliste.Size = New System.Drawing.Size(225, 39)
        Me.btnReportInventurliste.TabIndex = 79
        Me.btnReportInventurliste.Text = "Inventurliste"
        Me.btnReportInventurliste.UseVisualStyleBackColor = True
        '
        'LagerortControl1
        '
        Me.LagerortControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LagerortControl1.LagerNr = 0
        Me.LagerortControl1.Location = New System.Drawing.Point(67, 3)
        Me.LagerortControl1.Name = "LagerortControl1"
        Me.LagerortControl1.Size = New System.Drawing.Size(161, 24)
        Me.LagerortControl1.TabIndex = 0
        '
        'SeriennummerCheckBox
        '
        Me.SeriennummerCheckBox.Checked = True
        Me.SeriennummerCheckBox.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.SeriennummerCheckBox.Enabled = False
        Me.SeriennummerCheckBox.Location = New System.Drawing.Point(67, 183)
        Me.SeriennummerCheckBox.Name = "SeriennummerCheckBox"
        Me.SeriennummerCheckBox.Size = New System.Drawing.Size(150, 24)
        Me.SeriennummerCheckBox.TabIndex = 6
        Me.SeriennummerCheckBox.Text = "Seriennummer erford."
        Me.SeriennummerCheckBox.UseVisualStyleBackColor = True
        '
        'ProduktAktivOnlineCheckBox
        '
        Me.ProduktAktivOnlineCheckBox.Checked = True
        Me.ProduktAktivOnlineCheckBox.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.ProduktAktivOnlineCheckBox.Enabled = False
        Me.ProduktAktivOnlineCheckBox.Location = New System.Drawing.Point(67, 303)
        Me.ProduktAktivOnlineCheckBox.Name = "ProduktAktivOnlineCheckBox"
        Me.ProduktAktivOnlineCheckBox.Size = New System.Drawing.Size(150, 20)
        Me.ProduktAktivOnlineCheckBox.TabIndex = 10
        Me.ProduktAktivOnlineCheckBox.Text = "Produkt Aktiv Online"
        '
        'NichtBestellbarCheckBox
        '
        Me.NichtBestellbarCheckBox.Checked = True
        Me.NichtBestellbarCheckBox.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.NichtBestellbarCheckBox.Enabled = False
        Me.NichtBestellbarCheckBox.Location = New System.Drawing.Point(67, 273)
        Me.NichtBestellbarCheckBox.Name = "NichtBestellbarCheckBox"
        Me.NichtBestellbarCheckBox.Size = New System.Drawing.Size(150, 24)
        Me.NichtBestellbarCheckBox.TabIndex = 9
        Me.NichtBestellbarCheckBox.Text = "Nicht Bestellbar"
        Me.NichtBestellbarCheckBox.UseVisualStyleBackColor = True
        '
        'ProduktAktivCheckBox
        '
        Me.ProduktAktivCheckBox.Checked = True
        Me.ProduktAktivCheckBox.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.ProduktAktivCheckBox.Enabled = False
        Me.ProduktAktivCheckBox.Location = New System.Drawing.Point(67, 243)
        Me.ProduktAktivCheckBox.Name = "ProduktAktivCheckBox"
        Me.ProduktAktivCheckBox.Size = New System.Drawing.Size(150, 24)
        Me.ProduktAktivCheckBox.TabIndex = 8
        Me.ProduktAktivCheckBox.Text = "Produkt Aktiv"
        Me.ProduktAktivCheckBox.UseVisualStyleBackColor = True
        '
        'SetArtikelCheckBox
        '
        Me.SetArtikelCheckBox.Checked = True
        Me.SetArtikelCheckBox.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.SetArtikelCheckBox.Enabled = False
        Me.SetArtikelCheckBox.Location = New System.Drawing.Point(67, 213)
        Me.SetArtikelCheckBox.Name = "SetArtikelCheckBox"
        Me.SetArtikelCheckBox.Size = New System.Drawing.Size(150, 24)
        Me.SetArtikelCheckBox.TabIndex = 7
        Me.SetArtikelCheckBox.Text = "Set Artikel"
        Me.SetArtikelCheckBox.UseVisualStyleBackColor = True
        '
        'LagerArtikelCheckBox
        '
        Me.LagerArtikelCheckBox.Checked = True
        Me.LagerArtikelCheckBox.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.LagerArtikelCheckBox.Enabled = False
        Me.LagerArtikelCheckBox.Location = New System.Drawing.Point(67, 153)
        Me.LagerArtikelCheckBox.Name = "LagerArtikelCheckBox"
        Me.LagerArtikelCheckBox.Size = New System.Drawing.Size(150, 24)
        Me.LagerArtikelCheckBox.TabIndex = 5
        Me.LagerArtikelCheckBox.Text = "Lager Artikel"
        Me.LagerArtikelCheckBox.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(3, 60)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(58, 13)
        Me.Label7.TabIndex = 76
        Me.Label7.Text = "EAN/Bez.:"
        '
        'ArtikelControl1
        '
        Me.ArtikelControl1.ArtNr = -1
        Me.ArtikelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ArtikelControl1.Location = New System.Drawing.Point(67, 33)
        Me.ArtikelControl1.Name = "ArtikelControl1"
        Me.ArtikelControl1.ShowAddNew = False
        Me.ArtikelControl1.ShowArtikelSelectorButton = True
        Me.ArtikelControl1.ShowDetailsButton = True
        Me.ArtikelControl1.Size = New System.Drawing.Size(161, 24)
        Me.ArtikelControl1.TabIndex = 1
        '
        'BezeichnungTextBox
        '
        Me.BezeichnungTextBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BezeichnungTextBox.Location = New System.Drawing.Point(67, 63)
        Me.BezeichnungTextBox.Name = "BezeichnungTextBox"
        Me.BezeichnungTextBox.Size = New System.Drawing.Size(161, 20)
        Me.BezeichnungTextBox.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(3, 30)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(34, 13)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "ArtNr:"
        '
        'ArtikelKategorieControl1
        '
        Me.ArtikelKategorieControl1.ArtKatNr = 0
        Me.ArtikelKategorieControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ArtikelKategorieControl1.Location = New System.Drawing.Point(67, 93)
        Me.ArtikelKategorieControl1.Name = "ArtikelKategorieControl1"
        Me.ArtikelKategorieControl1.ShowAddNew = True
        Me.ArtikelKategorieControl1.Size = New System.Drawing.Size(161, 24)
        Me.ArtikelKategorieControl1.TabIndex = 3
        Me.ArtikelKategorieControl1.ZustandSpeichern = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(3, 90)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(55, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Kategorie:"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.PreisVonTextBox, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.PreisBisTextBox, 1, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(64, 120)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(167, 30)
        Me.TableLayoutPanel2.TabIndex = 79
        '
        'LagerArtikelLagerbestandTableAdapter
        '
        Me.LagerArtikelLagerbestandTableAdapter.ClearBeforeFill = True
        '
        'Lagerbestand
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 762)
        Me.Controls.Add(Me.SplitContainer)
        Me.Name = "Lagerbestand"
        Me.Text = "Lagerbestand"
        Me.Controls.SetChildIndex(Me.ButtonSchliessen, 0)
        Me.Controls.SetChildIndex(Me.SplitContainer, 0)
        CType(Me.OfAdressenlisteDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LagerArtikelLagerbestandBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsLager, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer.Panel1.ResumeLayout(False)
        Me.SplitContainer.Panel1.PerformLayout()
        Me.SplitContainer.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents FilterButton As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents PreisVonTextBox As TextBox
    Friend WithEvents PreisBisTextBox As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents OfAdressenlisteDataGridView As DataGridView
    Friend WithEvents SplitContainer As SplitContainer
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents LagerArtikelCheckBox As CheckBox
    Friend WithEvents SeriennummerCheckBox As CheckBox
    Friend WithEvents SetArtikelCheckBox As CheckBox
    Friend WithEvents ProduktAktivCheckBox As CheckBox
    Friend WithEvents NichtBestellbarCheckBox As CheckBox
    Friend WithEvents ProduktAktivOnlineCheckBox As CheckBox
    Friend WithEvents Label7 As Label
    Friend WithEvents BezeichnungTextBox As TextBox
    Friend WithEvents DsLager As IntraSell_Net_Base.dsLager
    Friend WithEvents LagerArtikelLagerbestandBindingSource As BindingSource
    Friend WithEvents LagerArtikelLagerbestandTableAdapter As IntraSell_Net_Base.dsLagerTableAdapters.lagerArtikelLagerbestandTableAdapter
    Friend WithEvents Label3 As Label
    Friend WithEvents LagerortControl1 As LagerortControl
    Friend WithEvents ArtikelControl1 As IntraSell_Net.ArtikelControl
    Friend WithEvents ArtikelKategorieControl1 As IntraSell_Net.ArtikelKategorieControl
    Friend WithEvents btnReportInventurliste As Button
    Friend WithEvents ArtNrDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents EANDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents BezeichnungDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents KategorieDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents LagerOrtDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents PreisATS As DataGridViewTextBoxColumn
    Friend WithEvents LagerBestandDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents ReserviertStkDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents MaxStkDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents FehlendeStkDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents AktuellerWertDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents LagerKostenDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents DatumDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents EinheitenDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents GewichtBruttoDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents GewichtNettoDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents GewichtTaraDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
End Class
