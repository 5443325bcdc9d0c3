''' <summary>
''' Keeps one module-wide listener, created on first Init and detached by Destroy.
''' </summary>
Public Module ModuleCommandListener
    Private LagerbuchungCommandListener As LagerbuchungCommandListener = Nothing

    Public Sub Init()
        ' The Nothing check means repeated Init calls attach no duplicate handler.
        If LagerbuchungCommandListener Is Nothing Then
            LagerbuchungCommandListener = New LagerbuchungCommandListener
            LagerbuchungCommandListener.Init()
        End If


    End Sub

    Public Sub Destroy()
        ' Requires a prior Init, since the field starts as Nothing.
        LagerbuchungCommandListener.Destroy()
    End Sub

End Module
