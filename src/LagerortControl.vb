Imports System.ComponentModel
Imports IntraSell_DLL

''' <summary>
''' A combo box of the storage locations (grartikel-lagerort). LagerNr -1 or 0 means none chosen; a
''' choice by the user sets LagerNr and raises LagerNrChanged, a set in code raises nothing.
''' </summary>
Public Class LagerortControl
    Inherits UserControl

    Public Event LagerNrChanged(LagerNr As Integer)

    Private WithEvents LagerortComboBox As New ComboBox With {.Dock = DockStyle.Fill, .DropDownStyle = ComboBoxStyle.DropDownList}
    ''' <summary>
    ''' Holds the value even before the list is loaded, so a LagerNr set before Load is kept and
    ''' applied there.
    ''' </summary>
    Private _lagerNr As Integer

    Public Sub New()
        Controls.Add(LagerortComboBox)
        Height = 24
    End Sub

    <Bindable(True)>
    Public Property LagerNr As Integer
        Get
            Return _lagerNr
        End Get
        Set(value As Integer)
            _lagerNr = value
            ' Without a data source there is nothing to select, so the value is only stored. Zero
            ' and negative numbers select the blank first row, whose value is -1; for example, 0
            ' selects it.
            If LagerortComboBox.DataSource IsNot Nothing Then LagerortComboBox.SelectedValue = If(value > 0, value, -1)
        End Set
    End Property

    Private Sub LagerortControl_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' In the designer no database is read.
        If DesignMode Then Exit Sub
        Dim orte As DataTable = OpenRecordsetInMemory("select LagerNr, LagerOrt from `grartikel-lagerort` order by LagerOrt")
        ' Puts the blank entry at the top, with LagerNr -1 and no LagerOrt, so the user can choose
        ' no location.
        orte.Rows.InsertAt(orte.NewRow(), 0)
        orte.Rows(0)("LagerNr") = -1
        LagerortComboBox.DisplayMember = "LagerOrt"
        LagerortComboBox.ValueMember = "LagerNr"
        LagerortComboBox.DataSource = orte
        ' Applies a LagerNr set before the list existed, now that SelectedValue can find it.
        LagerNr = _lagerNr
    End Sub

    Private Sub LagerortComboBox_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles LagerortComboBox.SelectionChangeCommitted
        ' Choosing the blank row gives -1 here, not 0.
        _lagerNr = CInt(LagerortComboBox.SelectedValue)
        RaiseEvent LagerNrChanged(_lagerNr)
    End Sub
End Class
