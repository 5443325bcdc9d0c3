' Listens to the shared CommandRequest event and dispatches two command types: an
' IntraSellLagerbuchungCommand goes to LagerBuchungVorgangBeimAbschliessen, and an
' IntraSellLagerbuchungenFürVorgangCommand opens the movements window through
' OeffneVorgangLagerbewegung. Init attaches and Destroy detaches the same handler, so they belong
' in pairs.
Imports IntraSell_DLL
Imports IntraSell_Net_Base

Public Class LagerbuchungCommandListener
    Public Sub New()
    End Sub

    Public Sub Init()
        WriteLog("LagerbuchungCommandListener.Init")
        AddHandler CommandRequest, AddressOf OnCommandEvent
    End Sub

    Public Sub Destroy()
        WriteLog("LagerbuchungCommandListener.Destroy")
        RemoveHandler CommandRequest, AddressOf OnCommandEvent
    End Sub

    Private Sub OnCommandEvent(cmd As IntraSellCommand)
        Try
            WriteLog("LagerbuchungCommandListener.OnCommandEvent cmd " & cmd.Serialize)
            If TypeOf cmd Is IntraSellLagerbuchungCommand Then
                Dim c As IntraSellLagerbuchungCommand = CType(cmd, IntraSellLagerbuchungCommand)
                LagerBuchungVorgangBeimAbschliessen(c.Typ, c.Nummer)
            End If
            ' This is a separate If rather than an ElseIf, so a command passing both type tests
            ' runs both actions.
            If TypeOf cmd Is IntraSellLagerbuchungenFürVorgangCommand Then
                Dim c As IntraSellLagerbuchungenFürVorgangCommand = CType(cmd, IntraSellLagerbuchungenFürVorgangCommand)
                OeffneVorgangLagerbewegung(c.Typ, CInt(c.Nummer))
            End If
        Catch ex As Exception
            ' Any failure, including the CInt conversion above, goes to HandleAppError instead of
            ' propagating back to whoever raised the event.
            HandleAppError(ex, "Fehler in LagerbuchungCommandListener.OnCommandEvent", True)
        End Try
    End Sub

End Class
