Imports IntraSell_Net_Base
Imports IntraSell_DLL

''' <summary>
''' The posted stock movements (lager), newest first; OeffneVorgangsbewegungen narrows them to one
''' Vorgang.
''' </summary>
Public Class LagerBewegung
    Inherits AbstractForm

    ''' <summary>
    ''' The grid is public, so the host can reach it, and read-only without an add row, so the
    ''' movements can only be viewed here.
    ''' </summary>
    Public ReadOnly LagerDataGridView As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False}
    Private ReadOnly LagerBindingSource As New BindingSource

    Public Sub New()
        Text = "Lagerbewegungen"
        ClientSize = New Size(1008, 600)
        Controls.Add(LagerDataGridView)
        ' The base constructor has already added its top panel docked to the top. Bringing the
        ' filled grid to the front makes it dock last, so it takes only the room below that panel
        ' instead of the whole client area.
        LagerDataGridView.BringToFront()
    End Sub

    Private Sub LagerBewegung_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' A read-only list, so the inherited navigator is hidden.
            ParentBindingNavigator.Visible = False
            ' Id desc orders movements that share a Datum. The grid reads the table through the
            ' binding source, so OeffneVorgangsbewegungen can later narrow the loaded rows with
            ' Filter without querying again.
            LagerBindingSource.DataSource = OpenRecordsetInMemory("select * from lager order by Datum desc, Id desc")
            LagerDataGridView.DataSource = LagerBindingSource
        Catch ex As Exception
            ' If the load fails, the grid is never bound and the form opens empty.
            HandleAppError(ex, Nothing, False)
        End Try
    End Sub

    Public Sub OeffneVorgangsbewegungen(typ As String, nummer As Integer)
        ' Single quotes in typ are doubled for the filter expression, so a type A'B is matched as
        ' 'A''B'. For typ RE and nummer 17 the filter reads Vorgangstyp = 'RE' and Vorgangsnummer
        ' = 17.
        LagerBindingSource.Filter = "Vorgangstyp = '" & typ.Replace("'", "''") & "' and Vorgangsnummer = " & nummer
        Text = "Lagerbewegungen " & typ & " " & nummer
    End Sub

    Private Sub Form_Verlassen() Handles MyBase.Verlassen
        Close()
    End Sub
End Class
