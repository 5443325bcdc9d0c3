' Part of the stand-in for the host application's library IntraSell_Net_Base: evens out where Windows
' Forms data binding under Mono differs from .NET, for the forms that inherit AbstractForm.
Imports System.ComponentModel

Namespace IntraSell_Net_Base

    Friend Class MonoBindungen
        Private ReadOnly form As Form
        Private ReadOnly source As BindingSource
        Private uebernehmend As Boolean
        Private anzeigenGeplant As Boolean

        Friend Shared Function Alle(parent As Control) As IEnumerable(Of Control)
            Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(Alle(c)))
        End Function

        Private Function Bindungen() As IEnumerable(Of Binding)
            Return Alle(form).SelectMany(Function(c) c.DataBindings.Cast(Of Binding)()).Where(Function(b) b.DataSource Is source).ToList()
        End Function

        ''' <summary>Under Mono a grid that offers a new row turns it into a pending row when rows arrive,
        ''' and fails when a row is added in code: the grids offer none, rows come from the navigator's + button.</summary>
        Friend Shared Sub OhneNeueZeile(form As Form)
            For Each grid In Alle(form).OfType(Of DataGridView)()
                grid.AllowUserToAddRows = False
            Next
        End Sub

        ''' <summary>Under Mono a double-click on a grid's row header raises only MouseDoubleClick: here it
        ''' also raises RowHeaderMouseDoubleClick for the row under the mouse, as on .NET.</summary>
        Friend Shared Sub ZeilenkopfDoppelklick(form As Form)
            Dim ausloesen = GetType(DataGridView).GetMethod("OnRowHeaderMouseDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            For Each gitter In Alle(form).OfType(Of DataGridView)()
                AddHandler gitter.MouseDoubleClick,
                    Sub(sender, e)
                        Dim treffer = gitter.HitTest(e.X, e.Y)
                        If treffer.Type <> DataGridViewHitTestType.RowHeader Then Exit Sub
                        Dim zeile = gitter.GetRowDisplayRectangle(treffer.RowIndex, False)
                        ausloesen.Invoke(gitter, {New DataGridViewCellMouseEventArgs(-1, treffer.RowIndex, e.X - zeile.X, e.Y - zeile.Y, e)})
                    End Sub
            Next
        End Sub

        ''' <summary>Under Mono a multiline text box separates the lines that the user types or pastes by LF
        ''' alone: here by CR LF, as on .NET, the caret staying where it was.</summary>
        Friend Shared Sub ZeilenMitCrLf(form As Form)
            Dim mitCrLf = Function(text As String) text.Replace(vbCrLf, vbLf).Replace(vbLf, vbCrLf)
            For Each feld In Alle(form).OfType(Of TextBox)().Where(Function(b) b.Multiline)
                AddHandler feld.TextChanged,
                    Sub()
                        If mitCrLf(feld.Text) = feld.Text Then Exit Sub
                        Dim cursor = mitCrLf(feld.Text.Substring(0, feld.SelectionStart)).Length
                        feld.Text = mitCrLf(feld.Text)
                        feld.SelectionStart = cursor
                    End Sub
            Next
        End Sub

        ''' <summary>Evens out the bindings of the form's controls to the source; the handlers keep the object.</summary>
        Friend Shared Sub Angleichen(form As Form, source As BindingSource)
            Dim unused As New MonoBindungen(form, source)
        End Sub

        Private Sub New(form As Form, source As BindingSource)
            Me.form = form
            Me.source = source
            For Each binding In Bindungen().Where(Function(b) b.NullValue Is Nothing)
                ' Mono fails to put DBNull into a property of a value type, and with that stops showing the
                ' current row in all controls; .NET puts the type's default.
                Dim typ = TypeDescriptor.GetProperties(binding.Control)(binding.PropertyName).PropertyType
                If Not typ.IsValueType Then Continue For
                binding.NullValue = Activator.CreateInstance(typ)
                ' As .NET takes a binding's NullValue back: as DBNull.
                Dim ohneWert = binding
                AddHandler binding.Parse, Sub(sender, args) If Equals(args.Value, ohneWert.NullValue) Then args.Value = DBNull.Value
            Next
            For Each binding In Bindungen().Where(Function(b) TypeOf b.Control Is TextBoxBase)
                Dim box = binding.Control
                ' Under Mono an empty or unreadable text fails the binding, and with it the program.
                AddHandler binding.Parse, Sub(sender, args) Lesen(binding, args)
                ' Under Mono an edit that ends (AddNew, EndEdit) leaves out what was typed, which .NET
                ' takes first: here typing goes into the current row at once.
                AddHandler box.TextChanged, Sub() If box.Focused Then Uebernehmen(binding)
            Next
            ' Under Mono the BindingSource stays where it was after AddNew, and the bound controls show
            ' no change in the current row: here they do as on .NET.
            AddHandler source.ListChanged, AddressOf ListeGeaendert
            Dim view = TryCast(source.List, DataView)
            If view IsNot Nothing Then AddHandler view.Table.ColumnChanged, AddressOf SpalteGeaendert
        End Sub

        ''' <summary>As on .NET: empty text is DBNull, unreadable text keeps the row's value.</summary>
        Private Sub Lesen(binding As Binding, args As ConvertEventArgs)
            If args.DesiredType Is GetType(String) Then Exit Sub
            If CStr(args.Value) = "" Then
                args.Value = DBNull.Value
                Exit Sub
            End If
            Try
                args.Value = Convert.ChangeType(args.Value, args.DesiredType)
            Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is InvalidCastException OrElse TypeOf ex Is OverflowException
                args.Value = If(source.Current Is Nothing, DBNull.Value, CType(source.Current, DataRowView)(binding.BindingMemberInfo.BindingField))
            End Try
        End Sub

        Private Sub Uebernehmen(binding As Binding)
            If source.Current Is Nothing Then Exit Sub
            uebernehmend = True
            Try
                binding.WriteValue()
            Finally
                uebernehmend = False
            End Try
        End Sub

        ''' <summary>The row that AddNew adds becomes the current one.</summary>
        Private Sub ListeGeaendert(sender As Object, e As ListChangedEventArgs)
            If e.ListChangedType = ListChangedType.ItemAdded AndAlso TypeOf source(e.NewIndex) Is DataRowView _
               AndAlso CType(source(e.NewIndex), DataRowView).IsNew Then source.Position = e.NewIndex
        End Sub

        ''' <summary>A change of the current row shows: at once in the controls whose value is set without
        ''' events, in the text boxes once the code that makes the change is done.</summary>
        Private Sub SpalteGeaendert(sender As Object, e As DataColumnChangeEventArgs)
            If uebernehmend OrElse source.Current Is Nothing OrElse CType(source.Current, DataRowView).Row IsNot e.Row Then Exit Sub
            Anzeigen(Function(b) Not TypeOf b.Control Is TextBoxBase)
            If anzeigenGeplant OrElse Not form.IsHandleCreated Then Exit Sub
            anzeigenGeplant = True
            form.BeginInvoke(New Action(Sub()
                                            anzeigenGeplant = False
                                            Anzeigen(Function(b) TypeOf b.Control Is TextBoxBase)
                                        End Sub))
        End Sub

        ''' <summary>The current row's values in those bound controls that the user is not in.</summary>
        Private Sub Anzeigen(welche As Func(Of Binding, Boolean))
            If source.Current Is Nothing Then Exit Sub
            For Each binding In Bindungen().Where(Function(b) welche(b) AndAlso Not b.Control.ContainsFocus)
                binding.ReadValue()
            Next
        End Sub
    End Class

End Namespace
