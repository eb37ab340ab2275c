''' <summary>
''' These tests drive the Anlagen window against the test database. The constructor seeds it with
''' three assets (A3 has no depreciation) and three depreciation rows: one for A1 and two for A2.
''' Each test shows the form and calls Pump, so that the Load handlers and any calls posted with
''' BeginInvoke run before anything is checked. Then it reads the grids, or saves and queries the
''' database once the form is disposed. Exec, Query, Pump and PressSave come from the base class
''' TestDb.
''' </summary>
Public Class AnlagenTests
    Inherits TestDb

    Public Sub New()
        Exec("insert into buchanlagen (AnlagenNr, Bezeichnung, GekauftAm, Preis, Wert, Abschreibung, Abschreibungsmethode) values
              ('A1', 'Laptop', '2024-03-01', 1500, 1000, 500, 'linear'), ('A2', 'Auto', '2023-01-15', 30000, 18000, 6000, 'linear'),
              ('A3', 'Tisch', '2025-01-01', 300, 300, 0, 'linear')")
        Exec("insert into buchanlagen_abschreibung (AnlagenNr, Jahr, Summe) values ('A1', 2024, 500), ('A2', 2023, 6000), ('A2', 2024, 6000)")
    End Sub

    ''' <summary>
    ''' The new-row placeholder is skipped. Cells 1 to 3 are read as AnlagenNr, Jahr and Summe,
    ''' formatted invariantly, for example "A1 2024 500.00".
    ''' </summary>
    Private Shared Function Lower(form As Anlagen) As String()
        Return form.DataGridView2.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).
            Select(Function(r) FormattableString.Invariant($"{r.Cells(1).Value} {r.Cells(2).Value} {r.Cells(3).Value:0.00}")).ToArray()
    End Function

    <Fact>
    Public Sub LowerGridFollowsTheSelectedAsset()
        Using form As New Anlagen
            form.Show()
            Pump()
            Assert.Equal({"A1", "A2", "A3"}, form.dgvAnlagen.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value)))
            Assert.Equal({"A1 2024 500.00"}, Lower(form))
            ' Each round selects A2, puts the lower grid's cursor on A2's second row, then
            ' switches to A1 (target 0) or to A3 (target 2). The lower grid must then show A1's
            ' one row, or no rows for A3.
            For Each target In {0, 2}
                form.dgvAnlagen.CurrentCell = form.dgvAnlagen.Rows(1).Cells(0)
                Pump()
                Assert.Equal({"A2 2023 6000.00", "A2 2024 6000.00"}, Lower(form))
                form.DataGridView2.CurrentCell = form.DataGridView2.Rows(1).Cells(0)
                form.dgvAnlagen.CurrentCell = form.dgvAnlagen.Rows(target).Cells(0)
                Pump()
                Assert.Equal(If(target = 0, {"A1 2024 500.00"}, New String() {}), Lower(form))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub SaveWritesNewEditedAndDeletedRows()
        Using form As New Anlagen
            form.Show()
            Pump()
            Dim ds = form.DsAnlagen
            ' The values follow the column order of the constructor; VerkauftAm is DBNull.
            ds.buchanlagen.Rows.Add("A4", "Drucker", New Date(2025, 5, 1), DBNull.Value, 400D, 300D, 100D, False, "linear")
            ' Passing Nothing for the auto-increment ID lets the table assign the next negative
            ' value.
            ds.buchanlagen_abschreibung.Rows.Add(Nothing, "A4", 2025, 100D)
            ds.buchanlagen_abschreibung.Rows.Add(Nothing, "A4", 2026, 100D)
            ds.buchanlagen_abschreibung.Select("AnlagenNr = 'A1'")(0)("Summe") = 450D
            ' Through the relation, this delete also marks both of A2's depreciation rows as
            ' deleted.
            ds.buchanlagen.Rows.Find("A2").Delete()
            ' A save without errors is expected: PressSave must report nothing.
            Assert.Empty(PressSave(form))
        End Using
        Assert.Equal({"A1", "A3", "A4"}, Query("select AnlagenNr from buchanlagen order by AnlagenNr").Rows.Cast(Of DataRow).Select(Function(r) r(0)))
        Assert.Equal({"A1 2024 450.00", "A4 2025 100.00", "A4 2026 100.00"},
                     Query("select AnlagenNr, Jahr, Summe from buchanlagen_abschreibung order by AnlagenNr, Jahr").Rows.Cast(Of DataRow).
                        Select(Function(r) FormattableString.Invariant($"{r(0)} {r(1)} {r(2):0.00}")))
    End Sub

    <Fact>
    Public Sub AssetAndDepreciationAddedWithTheNavigatorAreSaved()
        ' The first asset: the window opens with no asset current.
        Exec("delete from buchanlagen_abschreibung")
        ' Depreciation rows are removed first, so that none points at a deleted asset.
        Exec("delete from buchanlagen")
        Using form As New Anlagen
            form.Show()
            Pump()
            Dim nav = form.ParentBindingNavigator
            ' Each click of "+" comes right after focusing the grid that should get the new row.
            form.ActiveControl = form.dgvAnlagen
            nav.AddNewItem.PerformClick()
            form.dgvAnlagen.CurrentRow.Cells(0).Value = "A4"
            form.ActiveControl = form.DataGridView2
            nav.AddNewItem.PerformClick()
            form.DataGridView2.CurrentRow.Cells(2).Value = 2026
            form.DataGridView2.CurrentCell = form.DataGridView2.CurrentRow.Cells(3)
            ' Summe is left as an uncommitted cell edit, so the save itself must commit it.
            form.DataGridView2.BeginEdit(True)
            form.DataGridView2.EditingControl.Text = "100"
            Assert.Empty(PressSave(form))
            Pump()
            ' After the save, the new asset must appear exactly once in the upper grid.
            Assert.Equal({"A4"}, form.dgvAnlagen.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value)))
            ' A second save finds the new row again under the id that the database gave it.
            form.DataGridView2.CurrentRow.Cells(3).Value = 120D
            ' The row now carries the id that the database gave it, so this save must update that
            ' row. The final query expects a single row with 120.
            Assert.Empty(PressSave(form))
        End Using
        Assert.Equal({"A4 2026 120.00"}, Query("select AnlagenNr, Jahr, Summe from buchanlagen_abschreibung where AnlagenNr = 'A4'").Rows.Cast(Of DataRow).
                        Select(Function(r) FormattableString.Invariant($"{r(0)} {r(1)} {r(2):0.00}")))
    End Sub
End Class
