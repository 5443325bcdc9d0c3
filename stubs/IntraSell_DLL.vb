' Stand-in for the host application's library IntraSell_DLL (not the real library): messages and log,
' the database connection with its helpers, the program's variables and the command events.
Imports System.IO
Imports System.Runtime.CompilerServices
Imports IntraSell_Net_Base

Namespace IntraSell_DLL

    Public Module ModuleMessages

        ''' <summary>Logs the error and, unless silent, shows it in a message box.</summary>
        <Extension()>
        Public Sub HandleAppError(ex As Exception, Optional text As String = Nothing, Optional silent As Boolean = False)
            WriteLog("Fehler: " & If(text, "") & " " & ex.ToString())
            If Not silent Then MsgBox(If(text Is Nothing, ex.Message, text & vbCrLf & ex.Message), MsgBoxStyle.Critical, "Fehler")
        End Sub

        Public Function UserMessagePopUp(title As String, text As String, style As MsgBoxStyle, owner As IWin32Window) As MsgBoxResult
            Return CType(MessageBox.Show(owner, text, title, CType(style And &HF, MessageBoxButtons), CType(style And &HF0, MessageBoxIcon)), MsgBoxResult)
        End Function

        ''' <summary>Appends a timestamped line to the program's log file IntraSell.log.</summary>
        Public Sub WriteLog(text As String)
            File.AppendAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "IntraSell.log"),
                               Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & text & Environment.NewLine)
        End Sub
    End Module

    Public Module intrasell
        Private conn As MySqlConnection
        Public ReadOnly vorgang As New Vorgaenge

        ''' <summary>The host's program folder.</summary>
        Public appPath As String = AppDomain.CurrentDomain.BaseDirectory

        Public Sub Init(connString As String)
            If conn IsNot Nothing AndAlso conn.ConnectionString = connString Then Exit Sub
            CloseConn()
            conn = New MySqlConnection(connString)
        End Sub

        Public Sub OpenConn()
            If conn Is Nothing Then Init(FunctionsDB.GetConnString())
            If conn.State <> ConnectionState.Open Then conn.Open()
        End Sub

        Public Sub CloseConn()
            If conn IsNot Nothing Then conn.Close()
        End Sub

        ''' <summary>First value of the first row; Nothing when there is none.</summary>
        Public Function FirstRow(sql As String) As Object
            Return FirstRow(New MySqlCommand(sql))
        End Function

        Public Function FirstRow(cmd As MySqlCommand) As Object
            Return Verbunden(cmd).ExecuteScalar()
        End Function

        Public Function OpenRecordsetInMemory(sql As String) As DataTable
            Return ReadTable(New MySqlCommand(sql))
        End Function

        Friend Function ReadTable(cmd As MySqlCommand) As DataTable
            Dim table As New DataTable
            Using adapter As New MySqlDataAdapter(Verbunden(cmd))
                adapter.Fill(table)
            End Using
            Return table
        End Function

        ''' <summary>The command on intrasell's connection, opened when closed.</summary>
        Private Function Verbunden(cmd As MySqlCommand) As MySqlCommand
            OpenConn()
            cmd.Connection = conn
            Return cmd
        End Function

        Friend Function Command(sql As String, ParamArray values() As Object) As MySqlCommand
            Dim cmd As New MySqlCommand(sql)
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("p" & i, values(i))
            Next
            Return cmd
        End Function

        ' The program's variables, kept in the table variablen.
        Public Function VarValue(name As String) As Object
            Return FirstRow(Command("select Wert from variablen where Name=@p0", name))
        End Function

        Public Function ExistsVarValue(name As String) As Boolean
            Return FirstRow(Command("select count(*) from variablen where Name=@p0", name)) > 0
        End Function

        Public Sub SetVarValue(name As String, value As Object)
            FirstRow(Command("replace into variablen (Name, Wert) values (@p0, @p1)", name, CStr(value)))
        End Sub

        Public Function VarValue_Default(name As String, defaultValue As Object) As Object
            Return If(ExistsVarValue(name), VarValue(name), defaultValue)
        End Function
    End Module

    Public Class Vorgaenge
        ''' <summary>Writes a new Vorgang header with the next number of that type (or the given one
        ''' when above 0) and returns the number.</summary>
        Public Function GetNewVorgangNummer(typ As String, nummer As Integer) As Integer
            If nummer <= 0 Then nummer = FirstRow(Command("select coalesce(max(Nummer), 0) + 1 from buchvorgaenge where Typ=@p0", typ))
            FirstRow(Command("insert into buchvorgaenge (Typ, Nummer, Datum) values (@p0, @p1, now())", typ, nummer))
            Return nummer
        End Function
    End Class

    Public Enum IntraSellCommands
        oeffneArtikelStammdaten
        c081_vorgangausdrucken
    End Enum

    Public Class IntraSellCommand
        Public Property command As IntraSellCommands

        ''' <summary>A readable text of the command and its fields.</summary>
        Public Function Serialize() As String
            Return [GetType]().Name & " " & String.Join("; ", From p In [GetType]().GetProperties()
                                                               Select p.Name & "=" & Convert.ToString(p.GetValue(Me, Nothing)))
        End Function
    End Class

    Public Class IntraSellLagerbuchungCommand
        Inherits IntraSellCommand
        Public Property Typ As String
        Public Property Nummer As Integer
    End Class

    Public Class IntraSellLagerbuchungenFürVorgangCommand
        Inherits IntraSellCommand
        Public Property Typ As String
        Public Property Nummer As String
    End Class

    Public Class IntraSellVorgangCommand
        Inherits IntraSellCommand
        Public Property Typ As String
        Public Property Nummer As Integer
    End Class

    Public Class IntraSellOeffneArtikelMaskeCommand
        Inherits IntraSellCommand
        Public Property ArtNr As Integer
    End Class

    Public Module ModuleCommands
        Public Event CommandRequest(cmd As IntraSellCommand)

        ''' <summary>Raises the command at once for every listener.</summary>
        Public Sub RequestCommandDirekt(cmd As IntraSellCommand)
            RaiseEvent CommandRequest(cmd)
        End Sub
    End Module

End Namespace
