' Shows the LagerBewegung form and loads one document's movements into it, with a wait cursor on
' Start meanwhile.
Imports IntraSell_DLL

Module ModuleForms
    Public Sub OeffneVorgangLagerbewegung(
                ByVal typ As String,
                ByVal nummer As Integer
            )
        Try
            Start.Cursor = Cursors.WaitCursor
            LagerBewegung.Show()
            LagerBewegung.OeffneVorgangsbewegungen(typ, nummer)
        Catch ex As Exception
            HandleAppError(ex, Nothing, False)
        Finally
            ' Runs even when Show or loading throws, so the cursor is always restored.
            Start.Cursor = Cursors.Default
        End Try
    End Sub
End Module
