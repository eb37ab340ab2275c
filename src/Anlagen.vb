Imports IntraSell_DLL

Public Class Anlagen
    Private Sub Anlagen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Both adapters must point at the current company database before any Fill; otherwise
            ' they query the connection stored in the dataset.
            Buchanlagen_abschreibungTableAdapter.Connection.ConnectionString = IntraSell_DLL.FunctionsDB.CurrentDB.ConnectionString
            BuchanlagenTableAdapter.Connection.ConnectionString = IntraSell_DLL.FunctionsDB.CurrentDB.ConnectionString
            Me.BuchanlagenTableAdapter.Fill(DsAnlagen.buchanlagen)
            Me.Buchanlagen_abschreibungTableAdapter.Fill(DsAnlagen.buchanlagen_abschreibung)
            Me.ds = DsAnlagen
            ParentBindingNavigator.BindingSource = DsAnlagenBindingSource
            AddHandler ParentBindingNavigator.AddNewItem.Click, AddressOf AddNewItem_Click
        Catch ex As Exception
            HandleAppError(ex, Nothing, False)
        End Try
    End Sub
    Friend Sub Form_Save(sender As Object, e As EventArgs) Handles MyBase.Save
        Try
            EndGridEdits(dgvAnlagen, DataGridView2)
            Me.DsAnlagenBindingSource.EndEdit()
            ' UpdateAll saves both tables in one pass: inserts first, then updates, then deletes.
            Me.TableAdapterManager.UpdateAll(Me.DsAnlagen)


        Catch ex As Exception
            HandleAppError(ex, Nothing, False)
        End Try
    End Sub
    Private Sub Form_Verlassen() Handles MyBase.Verlassen
        Me.Close()
    End Sub

    ' The grids have no empty line for a new row (Mono's grid cannot add through it): the navigator's
    ' "+" and "x" work on the grid that has the focus. What was typed in the grid left is committed
    ' first, so that a new asset has its number before its depreciation rows are added. Mono loses the
    ' keyboard focus when the grid left was editing a cell: it is given to the grid entered.
    Private Sub Grid_Enter(sender As Object, e As EventArgs) Handles dgvAnlagen.Enter, DataGridView2.Enter
        If ParentBindingNavigator.BindingSource IsNot sender.DataSource Then
            TryEndEdits()
            ParentBindingNavigator.BindingSource = sender.DataSource
        End If
        sender.Focus()
    End Sub

    ' Before another asset is chosen with the mouse, the one left is committed.
    Private Sub dgvAnlagen_MouseDown(sender As Object, e As MouseEventArgs) Handles dgvAnlagen.MouseDown
        Dim row As Integer = dgvAnlagen.HitTest(e.X, e.Y).RowIndex
        If row >= 0 AndAlso row <> BuchanlagenBindingSource.Position Then TryEndEdits()
    End Sub

    ' Before the navigator's buttons act, what is being typed is committed (after a deletion Mono's grid
    ' would write it into the next row); the rows are committed too, but not one that is to be deleted.
    Private Sub Navigator_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ParentBindingNavigator.ItemClicked
        If e.ClickedItem Is ParentBindingNavigator.DeleteItem Then
            dgvAnlagen.EndEdit()
            DataGridView2.EndEdit()
        Else
            TryEndEdits()
        End If
    End Sub

    ''' <summary>EndGridEdits of both grids; an asset that cannot be committed (no number, or one taken) is reported and dropped, rather than ending the program.</summary>
    Private Sub TryEndEdits()
        Try
            EndGridEdits(dgvAnlagen, DataGridView2)
        Catch ex As Exception
            BuchanlagenBindingSource.CancelEdit()
            HandleAppError(ex, Nothing, False)
        End Try
    End Sub

    Private Sub AddNewItem_Click(sender As Object, e As EventArgs)
        GoToNewRow(If(ParentBindingNavigator.BindingSource Is BuchanlagenBindingSource, dgvAnlagen, DataGridView2))
    End Sub

    Private Sub Source_ListChanged(sender As Object, e As System.ComponentModel.ListChangedEventArgs) Handles BuchanlagenBindingSource.ListChanged, FKbuchanlagenbuchanlagenabschreibungBindingSource.ListChanged
        SetGridRight(If(sender Is BuchanlagenBindingSource, dgvAnlagen, DataGridView2), e)
    End Sub

    ' Runs before the lower grid is reset to the new asset's rows: Mono's grid would move to the old
    ' row number, which the new asset may not have.
    Private Sub BuchanlagenBindingSource_CurrentChanged(sender As Object, e As EventArgs) Handles BuchanlagenBindingSource.CurrentChanged
        FKbuchanlagenbuchanlagenabschreibungBindingSource.Position = 0
    End Sub
End Class
