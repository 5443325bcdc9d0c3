<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Lagerort
    Inherits IntraSell_Net_Base.AbstractForm

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Grartikel_einheitenDataGridView = New System.Windows.Forms.DataGridView()
        Me.LagerNrDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LagerOrtDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MandantNrDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GrartikellagerortBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DsLager = New IntraSell_Net_Base.dsLager()
        Me.Grartikel_lagerortTableAdapter = New IntraSell_Net_Base.dsLagerTableAdapters.grartikel_lagerortTableAdapter()
        CType(Me.Grartikel_einheitenDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrartikellagerortBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsLager, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Grartikel_einheitenDataGridView
        '
        Me.Grartikel_einheitenDataGridView.AutoGenerateColumns = False
        Me.Grartikel_einheitenDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grartikel_einheitenDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.LagerNrDataGridViewTextBoxColumn, Me.LagerOrtDataGridViewTextBoxColumn, Me.MandantNrDataGridViewTextBoxColumn})
        Me.Grartikel_einheitenDataGridView.DataSource = Me.GrartikellagerortBindingSource
        Me.Grartikel_einheitenDataGridView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grartikel_einheitenDataGridView.Location = New System.Drawing.Point(0, 25)
        Me.Grartikel_einheitenDataGridView.Name = "Grartikel_einheitenDataGridView"
        Me.Grartikel_einheitenDataGridView.Size = New System.Drawing.Size(375, 360)
        Me.Grartikel_einheitenDataGridView.TabIndex = 1
        '
        'LagerNrDataGridViewTextBoxColumn
        '
        Me.LagerNrDataGridViewTextBoxColumn.DataPropertyName = "LagerNr"
        Me.LagerNrDataGridViewTextBoxColumn.HeaderText = "LagerNr"
        Me.LagerNrDataGridViewTextBoxColumn.Name = "LagerNrDataGridViewTextBoxColumn"
        '
        'LagerOrtDataGridViewTextBoxColumn
        '
        Me.LagerOrtDataGridViewTextBoxColumn.DataPropertyName = "LagerOrt"
        Me.LagerOrtDataGridViewTextBoxColumn.HeaderText = "LagerOrt"
        Me.LagerOrtDataGridViewTextBoxColumn.Name = "LagerOrtDataGridViewTextBoxColumn"
        '
        'MandantNrDataGridViewTextBoxColumn
        '
        Me.MandantNrDataGridViewTextBoxColumn.DataPropertyName = "MandantNr"
        Me.MandantNrDataGridViewTextBoxColumn.HeaderText = "MandantNr"
        Me.MandantNrDataGridViewTextBoxColumn.Name = "MandantNrDataGridViewTextBoxColumn"
        '
        'GrartikellagerortBindingSource
        '
        Me.GrartikellagerortBindingSource.DataMember = "grartikel-lagerort"
        Me.GrartikellagerortBindingSource.DataSource = Me.DsLager
        '
        'DsLager
        '
        Me.DsLager.DataSetName = "dsLager"
        Me.DsLager.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Grartikel_lagerortTableAdapter
        '
        Me.Grartikel_lagerortTableAdapter.ClearBeforeFill = True
        '
        'Lagerort
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(375, 385)
        Me.Controls.Add(Me.Grartikel_einheitenDataGridView)
        Me.Name = "Lagerort"
        Me.Text = "Lagerort"
        Me.Controls.SetChildIndex(Me.Grartikel_einheitenDataGridView, 0)
        CType(Me.Grartikel_einheitenDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrartikellagerortBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsLager, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Grartikel_einheitenDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents DsLager As IntraSell_Net_Base.dsLager
    Friend WithEvents GrartikellagerortBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents Grartikel_lagerortTableAdapter As IntraSell_Net_Base.dsLagerTableAdapters.grartikel_lagerortTableAdapter
    Friend WithEvents LagerNrDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LagerOrtDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MandantNrDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
