' Loads the storage location table into the DsLager dataset when the form opens, points the parent
' navigator at its binding source, and writes pending edits back through the table adapter when
' the Save event is raised; export writes the grid to CSV.
Imports IntraSell_Net, IntraSell_Net_Base, IntraSell_DLL

Public Class Lagerort : Inherits AbstractForm : Implements InterfaceExportableGrid

  Private Sub Form_Verlassen() Handles Me.Verlassen
    Me.Close()
  End Sub

  Sub Export(ByVal sender As Object) Implements InterfaceExportableGrid.Export
    IntraSell_Net_Base.FunctionsDataGrid.ExportDGToCSV(Grartikel_einheitenDataGridView, Nothing, Nothing, False)
  End Sub

  Private Sub BindingNavigatorSaveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Save
    Try
      ' Validate and EndEdit commit the cell and row being edited first, so Update also sends the
      ' latest change.
      Validate()
      GrartikellagerortBindingSource.EndEdit()
      Grartikel_lagerortTableAdapter.Update(DsLager)
    Catch ex As System.Exception
      IntraSell_DLL.ModuleMessages.HandleAppError(ex, Nothing, False)
    End Try
  End Sub

  Private Sub Lagerort_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Try
      Grartikel_lagerortTableAdapter.Fill(DsLager._grartikel_lagerort)
      ' The navigator is bound only after Fill, and if Fill throws, neither this nor ds is set.
      ParentBindingNavigator.BindingSource = GrartikellagerortBindingSource
      ds = DsLager
    Catch ex As System.Exception
      IntraSell_DLL.ModuleMessages.HandleAppError(ex, Nothing, False)
    End Try
  End Sub
End Class
