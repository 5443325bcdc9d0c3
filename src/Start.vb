' Start-up form of the warehouse module. On load it initialises the command listener, applies the
' shared styling, hides the parent binding navigator and hands `intrasell.Init` the connection
' string read from settings. Menu items and buttons then open the Lagerbuchung, Lagerbestand,
' Lagerort and LagerBewegung forms inside the same MDI container that holds this form. Every
' handler that contains a Try block routes exceptions to `HandleAppError`.
Imports IntraSell_DLL
Imports IntraSell_Net
Imports IntraSell_Net_Base

Public Class Start
    Inherits IntraSell_Net_Base.AbstractForm

    ''' <summary>
    ''' Read only by `GetConnString`, which is the single source of the connection string passed at
    ''' load.
    ''' </summary>
    Dim settings As New ClassSettings

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Start_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' All three init steps share one Try, so a failure in any step skips the remaining
            ' ones.
            ModuleCommandListener.Init()

            Me.StyleForm

            ParentBindingNavigator.Visible = False

            intrasell.Init(GetConnString())

        Catch ex As Exception
            ex.HandleAppError
        End Try

    End Sub

    ''' <summary>
    ''' Raised through the base form's `Verlassen` event, so leaving is handled by closing this
    ''' form.
    ''' </summary>
    Private Sub Form_Verlassen() Handles MyBase.Verlassen
        Me.Close()
    End Sub

    Public Function GetConnString() As String
        Return settings.Read("intrasell_daten_2_ConnectionString")
    End Function


    Private Sub LagerbuchungToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LagerbuchungToolStripMenuItem.Click
        Try
            ' This assigns Start's own MdiParent rather than Start itself, so the opened form sits
            ' beside Start in the same container.
            Lagerbuchung.MdiParent = MdiParent
            Lagerbuchung.Show()
        Catch ex As Exception
            ex.HandleAppError
        End Try
    End Sub

    Private Sub LagerbestandToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LagerbestandToolStripMenuItem.Click
        Try
            Lagerbestand.MdiParent = MdiParent
            Lagerbestand.Show()
        Catch ex As Exception
            ex.HandleAppError
        End Try
    End Sub

    Private Sub LagerplätzeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LagerplätzeToolStripMenuItem.Click
        Try
            Lagerort.MdiParent = MdiParent
            Lagerort.Show()
        Catch ex As Exception
            ex.HandleAppError
        End Try
    End Sub

    Private Sub LagbewegungToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LagbewegungToolStripMenuItem.Click
        Try
            LagerBewegung.MdiParent = MdiParent
            LagerBewegung.Show()
        Catch ex As Exception
            ex.HandleAppError
        End Try
    End Sub

    Private Sub btnLagerbuchung_Click(sender As Object, e As EventArgs) Handles btnLagerbuchung.Click
        ' The button delegates to the menu handler and so reuses its error handling.
        LagerbuchungToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub btnLagerbwegungen_Click(sender As Object, e As EventArgs) Handles btnLagerbwegungen.Click
        LagbewegungToolStripMenuItem_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Repeats the Lagerbestand menu handler inline instead of delegating to it.
    ''' </summary>
    Private Sub btnLagestand_Click(sender As Object, e As EventArgs) Handles btnLagestand.Click
        Try
            Lagerbestand.MdiParent = MdiParent
            Lagerbestand.Show()
        Catch ex As Exception
            ex.HandleAppError
        End Try
    End Sub

    ''' <summary>
    ''' Opens Lagerort exactly as the Lagerplätze menu item does.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            Lagerort.MdiParent = MdiParent
            Lagerort.Show()
        Catch ex As Exception
            ex.HandleAppError
        End Try
    End Sub
End Class
