' Example: the host application's part for the stock module's commands. It starts the command
' listener and, for the Vorgang given on the command line (Typ Nummer), raises the booking of its
' articles out of stock and the command that opens the window of its stock movements.
Imports IntraSell_DLL

Module Program
    <STAThread>
    Sub Main(args As String())
        Dim typ = args(0), nummer = args(1)
        IntraSell_Lager.ModuleCommandListener.Init()
        RequestCommandDirekt(New IntraSellLagerbuchungCommand With {.Typ = typ, .Nummer = CInt(nummer)})
        RequestCommandDirekt(New IntraSellLagerbuchungenFürVorgangCommand With {.Typ = typ, .Nummer = nummer})
        Application.Run(Application.OpenForms.OfType(Of IntraSell_Lager.LagerBewegung)().First())
    End Sub
End Module
