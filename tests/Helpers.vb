Imports System.IO
Imports System.Reflection
Imports System.Runtime.ExceptionServices

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Runs a test's steps on a window thread of its own and answers the modal dialogs it opens.</summary>
Friend Module Ui
    ''' <summary>"Caption: text" of every dialog answered, in order.</summary>
    Public ReadOnly Dialoge As New List(Of String)
    ''' <summary>What the next input or file dialog gets typed in.</summary>
    Public Antwort As String

    ''' <summary>
    ''' A modal dialog runs its own message loop on this thread, and the Windows Forms timer still
    ''' ticks inside that loop, so Beantworten can answer dialogs while action is blocked.
    ''' </summary>
    Public Sub Run(action As Action)
        Dialoge.Clear()
        Dim fehler As ExceptionDispatchInfo = Nothing
        Dim thread As New Thread(Sub()
                                     Dim timer As New Windows.Forms.Timer With {.Interval = 50}
                                     AddHandler timer.Tick, AddressOf Beantworten
                                     timer.Start()
                                     Try
                                         action()
                                     Catch ex As Exception
                                         ' Capturing keeps the original stack trace for the
                                         ' rethrow on the calling thread.
                                         fehler = ExceptionDispatchInfo.Capture(ex)
                                     Finally
                                         timer.Dispose()
                                         ' The list is copied first, because disposing a form
                                         ' removes it from OpenForms during the loop.
                                         For Each form In Application.OpenForms.Cast(Of Form)().ToList()
                                             form.Dispose()
                                         Next
                                     End Try
                                 End Sub)
        ' Windows Forms controls and their dialogs need a single-threaded apartment.
        thread.SetApartmentState(ApartmentState.STA)
        thread.Start()
        ' If the steps are still running after 90 seconds, the test fails instead of waiting
        ' forever.
        If Not thread.Join(TimeSpan.FromSeconds(90)) Then Throw New TimeoutException("UI-Schritte hängen")
        If fehler IsNot Nothing Then fehler.Throw()
    End Sub

    ''' <summary>
    ''' GetField does not return private fields declared on a base class, so the search climbs the
    ''' type chain. It returns Nothing when no type in the chain has the field.
    ''' </summary>
    Private Function Feld(target As Object, name As String) As Object
        Dim typ = target.GetType()
        Do While typ IsNot Nothing
            Dim field = typ.GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic)
            If field IsNot Nothing Then Return field.GetValue(target)
            typ = typ.BaseType
        Loop
        Return Nothing
    End Function

    ''' <summary>
    ''' The file dialog case is told apart by its window's private owner field. That dialog is
    ''' answered through its file name box and open/save button. Any other modal form gets Antwort
    ''' in its first text box when Antwort is set, is logged as caption plus message text, and is
    ''' closed.
    ''' </summary>
    Private Sub Beantworten(sender As Object, e As EventArgs)
        For Each form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList()
            Dim dialog = Feld(form, "owner")
            If TypeOf dialog Is FileDialog Then
                Dialoge.Add("Datei: " & Antwort)
                CType(Feld(dialog, "fileNameComboBox"), ComboBox).Text = Antwort
                CType(Feld(dialog, "openSaveButton"), Button).PerformClick()
                Continue For
            End If
            Dim eingabe = Alle(form).OfType(Of TextBox)().FirstOrDefault()
            If eingabe IsNot Nothing AndAlso Antwort IsNot Nothing Then eingabe.Text = Antwort
            ' Forms without a msgbox_text field are logged as the caption followed by ": " alone.
            Dialoge.Add(form.Text & ": " & Feld(form, "msgbox_text"))
            ' "&" is removed so that "&OK" still counts as OK. With no such button, setting
            ' DialogResult closes the modal form.
            Dim ok = Alle(form).OfType(Of Button)().FirstOrDefault(Function(b) b.Text.Replace("&", "") = "OK")
            If ok IsNot Nothing Then ok.PerformClick() Else form.DialogResult = DialogResult.OK
        Next
    End Sub

    ''' <summary>
    ''' Depth first, each control before its children. MonoBindungen.Alle does the same.
    ''' </summary>
    Public Function Alle(parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(Alle(c)))
    End Function

    ''' <summary>
    ''' Returns Nothing when no form of that type is open.
    ''' </summary>
    Public Function Offen(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().FirstOrDefault()
    End Function

    Public Function FensterMitTitel(titel As String) As Form
        Return Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Text = titel)
    End Function

    ''' <summary>Lets the forms handle what is queued.</summary>
    Public Sub Pumpen()
        ' Several passes let work queued while handling messages, such as BeginInvoke calls, run
        ' as well.
        For i = 1 To 5
            Application.DoEvents()
        Next
    End Sub

    ''' <summary>Raises the control's event as the user's action does, through its On... method.</summary>
    Public Sub Ausloesen(control As Control, methode As String, args As EventArgs)
        ' GetMethod on the runtime type also finds protected On... methods declared on base
        ' classes.
        control.GetType().GetMethod(methode, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(control, {args})
    End Sub

    ''' <summary>A choice by the user in the control's combo box.</summary>
    Public Sub Waehlen(control As Control, wert As Integer)
        Dim combo = Alle(control).OfType(Of ComboBox)().First()
        ' Setting SelectedValue in code does not raise SelectionChangeCommitted, which only a
        ' user's choice raises, so it is raised by hand.
        combo.SelectedValue = wert
        Ausloesen(combo, "OnSelectionChangeCommitted", EventArgs.Empty)
    End Sub

    ''' <summary>Types the text into the control's text box and presses Enter.</summary>
    Public Sub Eingeben(control As Control, text As String)
        Dim box = Alle(control).OfType(Of TextBox)().First()
        box.Text = text
        Ausloesen(box, "OnKeyDown", New KeyEventArgs(Keys.Enter))
    End Sub

    ''' <summary>The ArtNr of each row in the report window of that title.</summary>
    Public Function BerichtArtikel(titel As String) As String
        ' First throws if no window has that title or the window holds no grid.
        Dim grid = Alle(FensterMitTitel(titel)).OfType(Of DataGridView)().First()
        Return String.Join(",", grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells("ArtNr").Value))
    End Function

    ''' <summary>The commands raised while the steps run.</summary>
    Public Function Befehle(schritte As Action) As List(Of IntraSellCommand)
        Dim liste As New List(Of IntraSellCommand)
        ' The recorder is attached only while the steps run. Removing it in Finally keeps later
        ' tests from adding to a list nobody reads.
        Dim mitschreiben As ModuleCommands.CommandRequestEventHandler = Sub(cmd) liste.Add(cmd)
        AddHandler ModuleCommands.CommandRequest, mitschreiben
        Try
            Run(schritte)
        Finally
            RemoveHandler ModuleCommands.CommandRequest, mitschreiben
        End Try
        Return liste
    End Function

    Public Function Log() As String
        ' Returns an empty string when the log file does not exist yet.
        Dim datei = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "IntraSell.log")
        Return If(File.Exists(datei), File.ReadAllText(datei), "")
    End Function
End Module

''' <summary>The tests' database, emptied before each test.</summary>
Friend Module Db
    ''' <summary>
    ''' In MySQL, TRUNCATE also resets auto-increment counters, so Ids start again at 1 in each
    ''' test.
    ''' </summary>
    Public Sub Reset()
        For Each name In {"grartikel", "grartikel-kategorien", "grartikel-lagerort", "lieferanten", "lagerlagerbuchung",
                             "lager", "buchvorgaenge", "buchvorgaenge-artikel", "variablen"}
            Exec("truncate table `" & name & "`")
        Next
    End Sub

    Public Function Exec(sql As String, ParamArray werte() As Object) As Object
        Using conn As New MySqlConnection(FunctionsDB.GetConnString()), cmd As New MySqlCommand(sql, conn)
            For i = 0 To werte.Length - 1
                cmd.Parameters.AddWithValue("p" & i, werte(i))
            Next
            conn.Open()
            Return cmd.ExecuteScalar()
        End Using
    End Function

    Public Function Tabelle(sql As String) As DataTable
        Dim result As New DataTable
        ' The adapter opens and closes the connection itself.
        Using adapter As New MySqlDataAdapter(sql, FunctionsDB.GetConnString())
            adapter.Fill(result)
        End Using
        Return result
    End Function

    ''' <summary>Two articles, two suppliers, two locations and two categories.</summary>
    Public Sub Stammdaten()
        ' Article 1 is in category 1 and article 2 in category 2. Neither article needs serial
        ' numbers.
        Exec("insert into `grartikel-kategorien` (ArtKatNr, Name) values (1, 'Werkzeug'), (2, 'Holz')")
        Exec("insert into grartikel (ArtNr, EAN, barcode, Bezeichnung, Bezeichnung1, Beschreibung, ArtKatNr, PreisATS, EKPreis, Seriennummer) values " &
             "(1, '9001', 'BC-1', 'Hammer', 'Schlosserhammer', 'aus Stahl', 1, 20, 12.5, 0), " &
             "(2, '9002', 'BC-2', 'Brett', 'Fichte', 'gehobelt', 2, 8, 3, 0)")
        Exec("insert into lieferanten (IDNR, Name) values (1, 'Metro'), (2, 'Baumarkt')")
        Exec("insert into `grartikel-lagerort` (LagerNr, LagerOrt) values (1, 'Halle'), (2, 'Keller')")
    End Sub
End Module

''' <summary>Each test starts on an empty database.</summary>
Public MustInherit Class DatenbankTest
    ''' <summary>
    ''' xUnit creates a new instance for each test, so every test starts on empty tables with no
    ''' dialog answer set.
    ''' </summary>
    Protected Sub New()
        Db.Reset()
        Ui.Antwort = Nothing
    End Sub
End Class
