<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class LagerbuchungImport
    Inherits IntraSell_Net_Base.AbstractForm

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LagerbuchungImport))
        Me.TextBoxDaten = New System.Windows.Forms.TextBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Vorgangstyp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Vorgangsnummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Datum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ArtNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Stk = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LieferantNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LagerOrt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VorgangstypDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VorgangsnummerDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DatumDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ArtNrDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StkDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EKPreisDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LieferantNrDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LagerOrtDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EinheitenDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GewichtBruttoDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GewichtNettoDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GewichtTaraDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SeriennrDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LagerLagerbuchungBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DsLagerLagerbuchung = New IntraSell_Net_Base.dsLager()
        Me.ButtonDatenImportieren = New System.Windows.Forms.Button()
        Me.ButtonDatenLesen = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.ButtonSchliessenOhneDurchfuehren = New System.Windows.Forms.Button()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.LagerLagerbuchungTableAdapter = New IntraSell_Net_Base.dsLagerTableAdapters.lagerlagerbuchungTableAdapter()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LagerLagerbuchungBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsLagerLagerbuchung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TextBoxDaten
        '
        Me.TextBoxDaten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBoxDaten.Location = New System.Drawing.Point(3, 76)
        Me.TextBoxDaten.MaxLength = 1000000
        Me.TextBoxDaten.Multiline = True
        Me.TextBoxDaten.Name = "TextBoxDaten"
        Me.TextBoxDaten.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxDaten.Size = New System.Drawing.Size(1002, 318)
        Me.TextBoxDaten.TabIndex = 0
        Me.TextBoxDaten.Text = "ArtNr; BelegNr; Menge;Lagerort;Lieferant" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1;100012;100;Lager1;Metro" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2;100012;20;Lager1;Metro"
        '
        'DataGridView1
        '
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.AutoGenerateColumns = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Id, Me.Vorgangstyp, Me.Vorgangsnummer, Me.Datum, Me.ArtNr, Me.Stk, Me.LieferantNr, Me.LagerOrt, Me.IdDataGridViewTextBoxColumn, Me.VorgangstypDataGridViewTextBoxColumn, Me.VorgangsnummerDataGridViewTextBoxColumn, Me.DatumDataGridViewTextBoxColumn, Me.ArtNrDataGridViewTextBoxColumn, Me.StkDataGridViewTextBoxColumn, Me.EKPreisDataGridViewTextBoxColumn, Me.LieferantNrDataGridViewTextBoxColumn, Me.LagerOrtDataGridViewTextBoxColumn, Me.EinheitenDataGridViewTextBoxColumn, Me.GewichtBruttoDataGridViewTextBoxColumn, Me.GewichtNettoDataGridViewTextBoxColumn, Me.GewichtTaraDataGridViewTextBoxColumn, Me.SeriennrDataGridViewTextBoxColumn})
        Me.DataGridView1.DataSource = Me.LagerLagerbuchungBindingSource
        Me.DataGridView1.Location = New System.Drawing.Point(3, 400)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(1002, 319)
        Me.DataGridView1.TabIndex = 1
        '
        'Id
        '
        Me.Id.DataPropertyName = "Id"
        Me.Id.HeaderText = "Id"
        Me.Id.Name = "Id"
        '
        'Vorgangstyp
        '
        Me.Vorgangstyp.DataPropertyName = "Vorgangstyp"
        Me.Vorgangstyp.HeaderText = "Vorgangstyp"
        Me.Vorgangstyp.Name = "Vorgangstyp"
        '
        'Vorgangsnummer
        '
        Me.Vorgangsnummer.DataPropertyName = "Vorgangsnummer"
        Me.Vorgangsnummer.HeaderText = "Vorgangsnummer"
        Me.Vorgangsnummer.Name = "Vorgangsnummer"
        '
        'Datum
        '
        Me.Datum.DataPropertyName = "Datum"
        Me.Datum.HeaderText = "Datum"
        Me.Datum.Name = "Datum"
        '
        'ArtNr
        '
        Me.ArtNr.DataPropertyName = "ArtNr"
        Me.ArtNr.HeaderText = "ArtNr"
        Me.ArtNr.Name = "ArtNr"
        '
        'Stk
        '
        Me.Stk.DataPropertyName = "Stk"
        Me.Stk.HeaderText = "Stk"
        Me.Stk.Name = "Stk"
        '
        'LieferantNr
        '
        Me.LieferantNr.DataPropertyName = "LieferantNr"
        Me.LieferantNr.HeaderText = "LieferantNr"
        Me.LieferantNr.Name = "LieferantNr"
        '
        'LagerOrt
        '
        Me.LagerOrt.DataPropertyName = "LagerOrt"
        Me.LagerOrt.HeaderText = "LagerOrt"
        Me.LagerOrt.Name = "LagerOrt"
        '
        'IdDataGridViewTextBoxColumn
        '
        Me.IdDataGridViewTextBoxColumn.DataPropertyName = "Id"
        Me.IdDataGridViewTextBoxColumn.HeaderText = "Id"
        Me.IdDataGridViewTextBoxColumn.Name = "IdDataGridViewTextBoxColumn"
        '
        'VorgangstypDataGridViewTextBoxColumn
        '
        Me.VorgangstypDataGridViewTextBoxColumn.DataPropertyName = "Vorgangstyp"
        Me.VorgangstypDataGridViewTextBoxColumn.HeaderText = "Vorgangstyp"
        Me.VorgangstypDataGridViewTextBoxColumn.Name = "VorgangstypDataGridViewTextBoxColumn"
        '
        'VorgangsnummerDataGridViewTextBoxColumn
        '
        Me.VorgangsnummerDataGridViewTextBoxColumn.DataPropertyName = "Vorgangsnummer"
        Me.VorgangsnummerDataGridViewTextBoxColumn.HeaderText = "Vorgangsnummer"
        Me.VorgangsnummerDataGridViewTextBoxColumn.Name = "VorgangsnummerDataGridViewTextBoxColumn"
        '
        'DatumDataGridViewTextBoxColumn
        '
        Me.DatumDataGridViewTextBoxColumn.DataPropertyName = "Datum"
        Me.DatumDataGridViewTextBoxColumn.HeaderText = "Datum"
        Me.DatumDataGridViewTextBoxColumn.Name = "DatumDataGridViewTextBoxColumn"
        '
        'ArtNrDataGridViewTextBoxColumn
        '
        Me.ArtNrDataGridViewTextBoxColumn.DataPropertyName = "ArtNr"
        Me.ArtNrDataGridViewTextBoxColumn.HeaderText = "ArtNr"
        Me.ArtNrDataGridViewTextBoxColumn.Name = "ArtNrDataGridViewTextBoxColumn"
        '
        'StkDataGridViewTextBoxColumn
        '
        Me.StkDataGridViewTextBoxColumn.DataPropertyName = "Stk"
        Me.StkDataGridViewTextBoxColumn.HeaderText = "Stk"
        Me.StkDataGridViewTextBoxColumn.Name = "StkDataGridViewTextBoxColumn"
        '
        'EKPreisDataGridViewTextBoxColumn
        '
        Me.EKPreisDataGridViewTextBoxColumn.DataPropertyName = "EKPreis"
        Me.EKPreisDataGridViewTextBoxColumn.HeaderText = "EKPreis"
        Me.EKPreisDataGridViewTextBoxColumn.Name = "EKPreisDataGridViewTextBoxColumn"
        '
        'LieferantNrDataGridViewTextBoxColumn
        '
        Me.LieferantNrDataGridViewTextBoxColumn.DataPropertyName = "LieferantNr"
        Me.LieferantNrDataGridViewTextBoxColumn.HeaderText = "LieferantNr"
        Me.LieferantNrDataGridViewTextBoxColumn.Name = "LieferantNrDataGridViewTextBoxColumn"
        '
        'LagerOrtDataGridViewTextBoxColumn
        '
        Me.LagerOrtDataGridViewTextBoxColumn.DataPropertyName = "LagerOrt"
        Me.LagerOrtDataGridViewTextBoxColumn.HeaderText = "LagerOrt"
        Me.LagerOrtDataGridViewTextBoxColumn.Name = "LagerOrtDataGridViewTextBoxColumn"
        '
        'EinheitenDataGridViewTextBoxColumn
        '
        Me.EinheitenDataGridViewTextBoxColumn.DataPropertyName = "Einheiten"
        Me.EinheitenDataGridViewTextBoxColumn.HeaderText = "Einheiten"
        Me.EinheitenDataGridViewTextBoxColumn.Name = "EinheitenDataGridViewTextBoxColumn"
        '
        'GewichtBruttoDataGridViewTextBoxColumn
        '
        Me.GewichtBruttoDataGridViewTextBoxColumn.DataPropertyName = "GewichtBrutto"
        Me.GewichtBruttoDataGridViewTextBoxColumn.HeaderText = "GewichtBrutto"
        Me.GewichtBruttoDataGridViewTextBoxColumn.Name = "GewichtBruttoDataGridViewTextBoxColumn"
        '
        'GewichtNettoDataGridViewTextBoxColumn
        '
        Me.GewichtNettoDataGridViewTextBoxColumn.DataPropertyName = "GewichtNetto"
        Me.GewichtNettoDataGridViewTextBoxColumn.HeaderText = "GewichtNetto"
        Me.GewichtNettoDataGridViewTextBoxColumn.Name = "GewichtNettoDataGridViewTextBoxColumn"
        '
        'GewichtTaraDataGridViewTextBoxColumn
        '
        Me.GewichtTaraDataGridViewTextBoxColumn.DataPropertyName = "GewichtTara"
        Me.GewichtTaraDataGridViewTextBoxColumn.HeaderText = "GewichtTara"
        Me.GewichtTaraDataGridViewTextBoxColumn.Name = "GewichtTaraDataGridViewTextBoxColumn"
        '
        'SeriennrDataGridViewTextBoxColumn
        '
        Me.SeriennrDataGridViewTextBoxColumn.DataPropertyName = "Seriennr"
        Me.SeriennrDataGridViewTextBoxColumn.HeaderText = "Seriennr"
        Me.SeriennrDataGridViewTextBoxColumn.Name = "SeriennrDataGridViewTextBoxColumn"
        '
        'LagerLagerbuchungBindingSource
        '
        Me.LagerLagerbuchungBindingSource.DataMember = "lagerLagerbuchung"
        Me.LagerLagerbuchungBindingSource.DataSource = Me.DsLagerLagerbuchung
        '
        'DsLagerLagerbuchung
        '
        Me.DsLagerLagerbuchung.DataSetName = "dsLagerLagerbuchung"
        Me.DsLagerLagerbuchung.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ButtonDatenImportieren
        '
        Me.ButtonDatenImportieren.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButtonDatenImportieren.Location = New System.Drawing.Point(253, 3)
        Me.ButtonDatenImportieren.Name = "ButtonDatenImportieren"
        Me.TableLayoutPanel1.SetRowSpan(Me.ButtonDatenImportieren, 2)
        Me.ButtonDatenImportieren.Size = New System.Drawing.Size(119, 61)
        Me.ButtonDatenImportieren.TabIndex = 2
        Me.ButtonDatenImportieren.Text = "Buchung durchführen"
        Me.ButtonDatenImportieren.UseVisualStyleBackColor = True
        '
        'ButtonDatenLesen
        '
        Me.ButtonDatenLesen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButtonDatenLesen.Location = New System.Drawing.Point(3, 3)
        Me.ButtonDatenLesen.Name = "ButtonDatenLesen"
        Me.TableLayoutPanel1.SetRowSpan(Me.ButtonDatenLesen, 2)
        Me.ButtonDatenLesen.Size = New System.Drawing.Size(119, 61)
        Me.ButtonDatenLesen.TabIndex = 3
        Me.ButtonDatenLesen.Text = "Daten Lesen"
        Me.ButtonDatenLesen.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 8
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.Controls.Add(Me.ButtonDatenLesen, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.ButtonDatenImportieren, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.ButtonSchliessenOhneDurchfuehren, 1, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1002, 67)
        Me.TableLayoutPanel1.TabIndex = 98
        '
        'ButtonSchliessenOhneDurchfuehren
        '
        Me.ButtonSchliessenOhneDurchfuehren.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButtonSchliessenOhneDurchfuehren.Location = New System.Drawing.Point(128, 3)
        Me.ButtonSchliessenOhneDurchfuehren.Name = "ButtonSchliessenOhneDurchfuehren"
        Me.TableLayoutPanel1.SetRowSpan(Me.ButtonSchliessenOhneDurchfuehren, 2)
        Me.ButtonSchliessenOhneDurchfuehren.Size = New System.Drawing.Size(119, 61)
        Me.ButtonSchliessenOhneDurchfuehren.TabIndex = 4
        Me.ButtonSchliessenOhneDurchfuehren.Text = "Speichern ohne Buchung durchführen"
        Me.ButtonSchliessenOhneDurchfuehren.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel1, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.DataGridView1, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.TextBoxDaten, 0, 1)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 39)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 3
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(1008, 722)
        Me.TableLayoutPanel2.TabIndex = 99
        '
        'LagerLagerbuchungTableAdapter
        '
        Me.LagerLagerbuchungTableAdapter.ClearBeforeFill = True
        '
        'LagerbuchungImport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 761)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "LagerbuchungImport"
        Me.Text = "Import Lagerbuchungen, Vers. 07.05.2020"
        Me.Controls.SetChildIndex(Me.TableLayoutPanel2, 0)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LagerLagerbuchungBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsLagerLagerbuchung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBoxDaten As TextBox
    Public WithEvents DataGridView1 As DataGridView
    Public WithEvents ButtonDatenImportieren As Button
    Public WithEvents ButtonDatenLesen As Button
    Friend WithEvents ExterneNummerDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents BarcodeDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents BezeichnungDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents PreisNettoDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents PreisBruttoDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents MWSTDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents KategorieDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents BeschreibungDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents KBIDDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents KontoDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents BetragAusgangDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents BetragEingangDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents WaehrungDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents MandantNrDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents MitarbeiterNrDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents TypDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents LagerLagerbuchungBindingSource As BindingSource
    Friend WithEvents DsLagerLagerbuchung As IntraSell_Net_Base.dsLager
    Friend WithEvents LagerLagerbuchungTableAdapter As IntraSell_Net_Base.dsLagerTableAdapters.lagerlagerbuchungTableAdapter
    Friend WithEvents Id As DataGridViewTextBoxColumn
    Friend WithEvents Vorgangstyp As DataGridViewTextBoxColumn
    Friend WithEvents Vorgangsnummer As DataGridViewTextBoxColumn
    Friend WithEvents Datum As DataGridViewTextBoxColumn
    Friend WithEvents ArtNr As DataGridViewTextBoxColumn
    Friend WithEvents Stk As DataGridViewTextBoxColumn
    Friend WithEvents LieferantNr As DataGridViewTextBoxColumn
    Friend WithEvents LagerOrt As DataGridViewTextBoxColumn
    Friend WithEvents IdDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents VorgangstypDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents VorgangsnummerDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents DatumDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents ArtNrDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents StkDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents EKPreisDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents LieferantNrDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents LagerOrtDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents EinheitenDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents GewichtBruttoDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents GewichtNettoDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents GewichtTaraDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents SeriennrDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents ButtonSchliessenOhneDurchfuehren As Button
End Class
