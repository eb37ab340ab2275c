''' <summary>
''' Exercises the Konten form, which edits buchgruppen through a grid and a binding navigator.
''' GridNames reads the group names from the grid. The tests import the built-in chart twice, or
''' edit, delete and add rows before pressing Speichern, and then compare the grid with the table.
''' </summary>
Public Class KontenTests
    Inherits TestDb

    ''' <summary>
    ''' Column 1 holds the group name, and the navigator's empty new row is skipped.
    ''' </summary>
    Private Shared Function GridNames(form As Konten) As String()
        Return form.DataGridView1.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(1).Value)).ToArray()
    End Function

    <Fact>
    Public Sub ImportOfTheChartDoublesNothing()
        Using form As New Konten
            form.Show()
            Pump()
            ' The table starts empty, because TestDb clears it.
            Assert.Empty(CloseDialogs(Sub() form.ButtonImport.PerformClick()))
            Pump()
            Dim first = GridNames(form)
            Assert.Contains("MWST 20", first)
            ' The grid shows every group in the table, and each of the checked codes occurs
            ' exactly once.
            Assert.Equal(first.Length, CInt(Exec("select count(*) from buchgruppen")))
            Assert.Equal(1, CInt(Exec("select count(*) from buchgruppen where FinanzOnlineNr = 9040")))
            Assert.Equal(1, CInt(Exec("select count(*) from buchgruppen where FinanzOnlineNrUst = '029'")))
            Assert.Equal(1, CInt(Exec("select count(*) from buchgruppen where FinanzOnlineNrUst = '060r'")))
            ' A second import leaves both the grid and the table unchanged.
            Assert.Empty(CloseDialogs(Sub() form.ButtonImport.PerformClick()))
            Pump()
            Assert.Equal(first, GridNames(form))
            Assert.Equal(first.Length, CInt(Exec("select count(*) from buchgruppen")))
        End Using
    End Sub

    <Fact>
    Public Sub EditAddDeleteAreSaved()
        Exec("insert into buchgruppen (ID, GruppeName) values (1, 'Alt'), (2, 'Weg'), (3, 'Bleibt')")
        Using form As New Konten
            form.Show()
            Pump()
            Assert.Equal({"Alt", "Weg", "Bleibt"}, GridNames(form))
            Dim nav = form.ParentBindingNavigator
            form.DataGridView1.Rows(0).Cells(1).Value = "Umbenannt"
            nav.BindingSource.Position = 1
            ' Deletes the row at position 1, 'Weg'.
            nav.DeleteItem.PerformClick()
            nav.AddNewItem.PerformClick()
            ' After the delete, the added row is the third one.
            form.DataGridView1.CurrentCell = form.DataGridView1.Rows(2).Cells(1)
            form.DataGridView1.CurrentCell.Value = "Neu"
            Assert.Empty(PressSave(form))
        End Using
        ' Ordering by ID puts the added row last, after the kept IDs 1 and 3.
        Assert.Equal({"Umbenannt", "Bleibt", "Neu"}, Query("select GruppeName from buchgruppen order by ID").Rows.Cast(Of DataRow).Select(Function(r) r(0)))
    End Sub

    <Fact>
    Public Sub GroupAddedWithTheNavigatorIsSavedWithTheValueBeingTyped()
        Exec("insert into buchgruppen (ID, GruppeName) values (1, 'Alt')")
        Using form As New Konten
            form.Show()
            Pump()
            Dim grid = form.DataGridView1
            form.ParentBindingNavigator.AddNewItem.PerformClick()
            grid.CurrentRow.Cells(1).Value = "Versicherung"
            ' Moving to column 2 and starting an edit leaves 'Aufwand' in the editing control, not
            ' yet committed to the cell.
            grid.CurrentCell = grid.CurrentRow.Cells(2)
            grid.BeginEdit(True)
            grid.EditingControl.Text = "Aufwand"
            ' Saving must also take the value that is still being typed.
            Assert.Empty(PressSave(form))
            Pump()
            Assert.Equal({"Alt", "Versicherung"}, GridNames(form))
        End Using
        ' The first group has no FinanzOnlineBereich, which interpolates as an empty string.
        Assert.Equal({"Alt ", "Versicherung Aufwand"}, Query("select GruppeName, FinanzOnlineBereich from buchgruppen order by ID").Rows.Cast(Of DataRow).Select(Function(r) $"{r(0)} {r(1)}"))
    End Sub
End Class
