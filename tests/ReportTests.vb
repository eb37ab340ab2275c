''' <summary>
''' Opens reports from the main window's menu and reads them back from the grid inside the report
''' viewer. Report clicks a menu item, expects no modal message and finds the one ReportViewer
''' window. It returns that window's grid rows as space-joined invariant strings before closing it.
''' The tests check the VAT report's monthly net and VAT figures, the depreciation report's rows per
''' asset and year, and how a missing report definition is shown.
''' </summary>
Public Class ReportTests
    Inherits TestDb

    ''' <summary>Opens the report through Main's menu and returns its rows as the report control shows them.</summary>
    Private Shared Function Report(menu As Func(Of Main, ToolStripMenuItem)) As String()
        Using main As New Main
            main.Show()
            Pump()
            Assert.Empty(CloseDialogs(Sub() menu(main).PerformClick()))
            Pump()
            Dim window = Application.OpenForms.OfType(Of IntraSell_Net_Reports.ReportViewer).Single()
            ' The viewer control holds a single grid that carries the rows.
            Dim grid = window.GetReportViewer().Controls.OfType(Of DataGridView).Single()
            Assert.True(grid.Visible)
            ' Each row becomes its cell values, formatted invariantly and joined by spaces.
            Dim rows = grid.Rows.Cast(Of DataGridViewRow).
                Select(Function(r) String.Join(" ", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) FormattableString.Invariant($"{c.Value}")))).ToArray()
            window.Close()
            Return rows
        End Using
    End Function

    <Fact>
    Public Sub MwstReportShowsNetAndVatByMonth()
        ' The revenue groups and Büro are marked UstRelevant, while the three VAT groups are not
        ' and contribute only through their links.
        Exec("insert into buchgruppen (ID, GruppeName, FinanzOnlineNrUst, UstRelevant) values
              (1, 'Erlöse 20%', '022', 1), (2, 'Erlöse 10%', '029', 1), (3, 'MWST 20', null, 0), (4, 'MWST 10', null, 0), (5, 'Vorsteuer', '060r', 0), (6, 'Büro', '060', 1)")
        Dim y As Integer = Today.Year
        ' Each net entry's AuszId_MWST points at its VAT entry and back, while entry 7 has no
        ' partner.
        Exec("insert into buchkassabuch (KBID, Datum, Gruppe, BetragEingang, BetragAusgang, AuszId_MWST) values
              (1, @p0, 1, 100, null, 2), (2, @p0, 3, 20, null, 1), (3, @p1, 2, 50, null, 4), (4, @p1, 4, 5, null, 3),
              (5, @p1, 6, null, 50, 6), (6, @p1, 5, null, 10, 5), (7, @p1, 6, null, 30, null)", New Date(y, 1, 10), New Date(y, 2, 20))
        Dim rows = Report(Function(m) m.MWSTAuswertungFürFONToolStripMenuItem)
        Array.Sort(rows)
        ' February's Büro line sums both outgoing entries, 50 + 30 = 80 net, but shows only the
        ' linked 10 as VAT, and the VAT groups form no rows of their own.
        Assert.Equal({$"{y} 1 022 100.00 20.00", $"{y} 2 029 50.00 5.00", $"{y} 2 060 80.00 10.00"}, rows)
    End Sub

    <Fact>
    Public Sub AnlagenReportShowsDepreciationByYear()
        Exec("insert into buchanlagen (AnlagenNr, Bezeichnung, GekauftAm, Preis, Abschreibungsmethode) values
              ('A1', 'Laptop', '2024-03-01', 1500, 'linear'), ('A2', 'Auto', '2023-01-15', 30000, 'linear')")
        Exec("insert into buchanlagen_abschreibung (AnlagenNr, Jahr, Summe) values ('A1', 2024, 500), ('A2', 2023, 6000), ('A2', 2024, 6000)")
        Dim rows = Report(Function(m) m.AnlagenAFAToolStripMenuItem)
        Array.Sort(rows)
        ' There is one row per asset and year, with the purchase date rendered invariantly
        ' together with its time.
        Assert.Equal({"A1 Laptop 03/01/2024 00:00:00 1500.00 linear 2024 500.00", "A2 Auto 01/15/2023 00:00:00 30000.00 linear 2023 6000.00",
                      "A2 Auto 01/15/2023 00:00:00 30000.00 linear 2024 6000.00"}, rows)
    End Sub

    <Fact>
    Public Sub MissingReportShowsItsErrorInTheControl()
        Using main As New Main, window As New IntraSell_Net_Reports.ReportViewer
            ' InitConn is called without showing Main, as TestDb's constructor does.
            main.InitConn()
            window.Show()
            Dim viewer = window.GetReportViewer()
            main.ShowReport_MWST(viewer, "Fehlt.rdlc")
            Dim shown = viewer.Controls.OfType(Of Label).Single()
            Assert.True(shown.Visible)
            ' The label names the missing resource prefixed with the program's namespace, and the
            ' grid stays hidden.
            Assert.Contains("IntraSell_Buchhaltung.Fehlt.rdlc", shown.Text)
            Assert.False(viewer.Controls.OfType(Of DataGridView).Single().Visible)
        End Using
    End Sub
End Class
