Imports System.ComponentModel

''' <summary>
''' What the forms' bound grids need to work with the navigator on Mono's Windows Forms, in Konten and
''' Anlagen alike.
''' </summary>
Module ModuleGrids
    ''' <summary>Commits the cell being edited in each grid, then the row in each grid's BindingSource (Mono's Validate does neither).</summary>
    Public Sub EndGridEdits(ParamArray grids() As DataGridView)
        For Each grid In grids
            grid.EndEdit()
        Next
        For Each grid In grids
            grid.DataSource.EndEdit()
        Next
    End Sub

    ''' <summary>Puts the cursor on the first cell of the row that the navigator's "+" added (Mono's BindingSource.AddNew leaves it where it was).</summary>
    Public Sub GoToNewRow(grid As DataGridView)
        grid.CurrentCell = grid.Rows(grid.DataSource.Count - 1).Cells(0)
    End Sub

    ''' <summary>
    ''' Mono's grid shows a committed new row twice (the DataView reports it as added once more), and after
    ''' a deletion it goes one row too far: the grid is set right once the BindingSource's event is over.
    ''' It maps its columns to the list's fields only when it is bound: a grid bound while its list had
    ''' none (Anlagen's lower grid while no asset is current) is bound again once the list has them.
    ''' </summary>
    Public Sub SetGridRight(grid As DataGridView, e As ListChangedEventArgs)
        Dim source As BindingSource = grid.DataSource
        If e.ListChangedType = ListChangedType.PropertyDescriptorChanged AndAlso Not grid.Columns(0).IsDataBound Then
            grid.DataSource = Nothing
            grid.DataSource = source
        End If
        If e.ListChangedType = ListChangedType.ItemAdded AndAlso grid.Rows.Count > source.Count Then grid.BeginInvoke(Sub() source.ResetBindings(False))
        If e.ListChangedType = ListChangedType.ItemDeleted Then grid.BeginInvoke(Sub() source.Position = e.NewIndex)
    End Sub
End Module
