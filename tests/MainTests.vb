''' <summary>
''' Checks the grouped cash book on the main window. The constructor adds two groups and four bank
''' entries, three this year and one last year. GridRows reads the year, the group and the two sums
''' from the grid, and AssertTotals reads the three total boxes.
''' </summary>
Public Class MainTests
    Inherits TestDb

    Private Shared Sub Book(datum As Date, gruppe As Integer, eingang As Object, ausgang As Object)
        Exec("insert into buchkassabuch (Datum, Typ, Konto, BetragEingang, BetragAusgang, Gruppe, Beschreibung) values (@p0, 'Bank', 'AT1', @p1, @p2, @p3, 'Test')",
             datum, eingang, ausgang, gruppe)
    End Sub

    Private Shared Function GridRows(form As IntraSell_Buchhaltung.Main) As List(Of String)
        ' Reads cells 0 and 3 as they are and formats cells 4 and 5 invariantly with two decimals.
        Return form.UcKassabuchGruppiert1.DataGridView1.Rows.Cast(Of DataGridViewRow).
            Where(Function(r) Not r.IsNewRow).
            Select(Function(r) FormattableString.Invariant($"{r.Cells(0).Value} {r.Cells(3).Value} {r.Cells(4).Value:0.00} {r.Cells(5).Value:0.00}")).ToList()
    End Function

    Private Shared Sub AssertTotals(form As IntraSell_Buchhaltung.Main, eingang As Decimal, ausgang As Decimal, summe As Decimal)
        Dim uc = form.UcKassabuchGruppiert1
        Assert.Equal(eingang, CDec(uc.TextBoxSummeEingang.Text))
        Assert.Equal(ausgang, CDec(uc.TextBoxSummeAusgang.Text))
        Assert.Equal(summe, CDec(uc.TextBoxSumme.Text))
    End Sub

    Public Sub New()
        Exec("insert into buchgruppen (ID, GruppeName, FinanzOnlineNr) values (1, 'Erlöse', '9040'), (2, 'Büro', '9230')")
        ' This year: 500.50 in and 200.25 + 100 out. Last year: 300 in.
        Book(Today, 1, 500.5D, Nothing)
        Book(Today, 2, Nothing, 200.25D)
        Book(Today, 2, Nothing, 100D)
        Book(Today.AddYears(-1), 1, 300D, Nothing)
    End Sub

    <Fact>
    Public Sub ShowsThisYearsGroupsAndTotals()
        Using form As New IntraSell_Buchhaltung.Main
            form.Show()
            Pump()
            ' The year box lists the current year and the ten years before it.
            Assert.Equal(Enumerable.Range(0, 11).Select(Function(i) CObj(Today.Year - i)), form.cbJahr.Items.Cast(Of Object))
            Dim rows = GridRows(form)
            rows.Sort()
            ' Büro's two outgoing entries sum to 300.25 and Erlöse's income is 500.50, and sorting
            ' makes the grid order irrelevant.
            Assert.Equal({$"{Today.Year} Büro 300.25 0.00", $"{Today.Year} Erlöse 0.00 500.50"}, rows)
            ' The balance is 500.50 - 300.25 = 200.25.
            AssertTotals(form, 500.5D, 300.25D, 200.25D)
        End Using
    End Sub

    <Fact>
    Public Sub LastYearChosenShowsLastYear()
        Using form As New IntraSell_Buchhaltung.Main
            form.Show()
            Pump()
            ' Index 1 is the previous year, whose only entry is the 300 of income.
            form.cbJahr.SelectedIndex = 1
            Pump()
            Assert.Equal({$"{Today.Year - 1} Erlöse 0.00 300.00"}, GridRows(form))
            AssertTotals(form, 300D, 0D, 300D)
        End Using
    End Sub

    <Fact>
    Public Sub CloseButtonClosesMain()
        ' The form is not in a Using block, because closing it is what should dispose it.
        Dim form As New IntraSell_Buchhaltung.Main
        form.Show()
        Pump()
        form.ButtonSchliessen.PerformClick()
        Pump()
        Assert.True(form.IsDisposed)
    End Sub
End Class
