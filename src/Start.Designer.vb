<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Start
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Start))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.LagerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LagerbuchungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LagerbestandToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LagbewegungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LagerplätzeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnLagerbwegungen = New System.Windows.Forms.Button()
        Me.btnLagerbuchung = New System.Windows.Forms.Button()
        Me.btnLagestand = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.MenuStrip1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonSchliessen
        '
        Me.ButtonSchliessen.Location = New System.Drawing.Point(935, 659)
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LagerToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 39)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(800, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'LagerToolStripMenuItem
        '
        Me.LagerToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LagerbuchungToolStripMenuItem, Me.LagerbestandToolStripMenuItem, Me.LagbewegungToolStripMenuItem, Me.LagerplätzeToolStripMenuItem})
        Me.LagerToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.LagerToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.LagerToolStripMenuItem.MergeIndex = 2
        Me.LagerToolStripMenuItem.Name = "LagerToolStripMenuItem"
        Me.LagerToolStripMenuItem.Size = New System.Drawing.Size(48, 20)
        Me.LagerToolStripMenuItem.Text = "&Lager"
        '
        'LagerbuchungToolStripMenuItem
        '
        Me.LagerbuchungToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.LagerbuchungToolStripMenuItem.Name = "LagerbuchungToolStripMenuItem"
        Me.LagerbuchungToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.LagerbuchungToolStripMenuItem.Text = "Lager&buchung"
        '
        'LagerbestandToolStripMenuItem
        '
        Me.LagerbestandToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.LagerbestandToolStripMenuItem.Name = "LagerbestandToolStripMenuItem"
        Me.LagerbestandToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.LagerbestandToolStripMenuItem.Text = "Lagerb&estand"
        '
        'LagbewegungToolStripMenuItem
        '
        Me.LagbewegungToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.LagbewegungToolStripMenuItem.Name = "LagbewegungToolStripMenuItem"
        Me.LagbewegungToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.LagbewegungToolStripMenuItem.Text = "Lagbe&wegung"
        '
        'LagerplätzeToolStripMenuItem
        '
        Me.LagerplätzeToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.LagerplätzeToolStripMenuItem.Name = "LagerplätzeToolStripMenuItem"
        Me.LagerplätzeToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.LagerplätzeToolStripMenuItem.Text = "Lager&plätze"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.btnLagerbwegungen, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.btnLagerbuchung, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.btnLagestand, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Button2, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(63, 111)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(602, 267)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'btnLagerbwegungen
        '
        Me.btnLagerbwegungen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnLagerbwegungen.Image = My.Resources.Resources.lagerbewegung
        Me.btnLagerbwegungen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLagerbwegungen.Location = New System.Drawing.Point(304, 43)
        Me.btnLagerbwegungen.Name = "btnLagerbwegungen"
        Me.btnLagerbwegungen.Size = New System.Drawing.Size(295, 107)
        Me.btnLagerbwegungen.TabIndex = 1
        Me.btnLagerbwegungen.Text = "Lagerbewegungen"
        Me.btnLagerbwegungen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnLagerbwegungen.UseVisualStyleBackColor = True
        '
        'btnLagerbuchung
        '
        Me.btnLagerbuchung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnLagerbuchung.Image = My.Resources.Resources.format_list_checks
        Me.btnLagerbuchung.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLagerbuchung.Location = New System.Drawing.Point(3, 43)
        Me.btnLagerbuchung.Name = "btnLagerbuchung"
        Me.btnLagerbuchung.Size = New System.Drawing.Size(295, 107)
        Me.btnLagerbuchung.TabIndex = 0
        Me.btnLagerbuchung.Text = "Lagerbuchung"
        Me.btnLagerbuchung.UseVisualStyleBackColor = True
        '
        'btnLagestand
        '
        Me.btnLagestand.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnLagestand.Image = My.Resources.Resources.lagerbestand
        Me.btnLagestand.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLagestand.Location = New System.Drawing.Point(3, 156)
        Me.btnLagestand.Name = "btnLagestand"
        Me.btnLagestand.Size = New System.Drawing.Size(295, 108)
        Me.btnLagestand.TabIndex = 2
        Me.btnLagestand.Text = "Lagerstand"
        Me.btnLagestand.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnLagestand.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button2.Image = My.Resources.Resources.lagerplatz
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(304, 156)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(295, 108)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "Lagerplätze"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(171, 25)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Lagerverwaltung"
        '
        'Start
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Start"
        Me.Text = "Lagerverwaltung, Vers. 2024.07.19"
        Me.Controls.SetChildIndex(Me.MenuStrip1, 0)
        Me.Controls.SetChildIndex(Me.TableLayoutPanel1, 0)
        Me.Controls.SetChildIndex(Me.ButtonSchliessen, 0)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents LagerToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LagerbuchungToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LagerbestandToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LagerplätzeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LagbewegungToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents btnLagerbwegungen As Button
    Friend WithEvents btnLagerbuchung As Button
    Friend WithEvents btnLagestand As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Label1 As Label
End Class
