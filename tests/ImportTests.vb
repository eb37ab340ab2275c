''' <summary>
''' Feeds bank export files of three formats through IntraSell_Buchhaltung.ImportiereDatei while the
''' ImportBankkontoBewegungen window is open, then checks what lands in the movements table and what
''' the window shows. Import writes the lines to a temporary file, imports it twice and checks the
''' status label after each run. It then returns every stored movement in a culture-independent form
''' from Movements. The expected lists thus show that a second import adds nothing and that lines
''' outside each format's date window are skipped.
''' </summary>
Public Class ImportTests
    Inherits TestDb

    ''' <summary>
    ''' Returns each stored movement as IBAN|date|amount|text, oldest first, formatted invariantly
    ''' so that the expectations do not depend on the culture.
    ''' </summary>
    Private Shared Function Movements() As List(Of String)
        Dim result As New List(Of String)
        Using con As New MySqlConnection(IntraSell_DLL.FunctionsDB.CurrentDB.ConnectionString),
              cmd As New MySqlCommand("select IBAN, Buchungsdatum, Betrag, Buchungstext from `umsaetze-girokonto` order by Buchungsdatum", con)
            con.Open()
            Using r = cmd.ExecuteReader()
                While r.Read()
                    result.Add(FormattableString.Invariant($"{r(0)}|{r.GetDateTime(1):yyyy-MM-dd}|{r.GetDecimal(2):0.00}|{r(3)}"))
                End While
            End Using
        End Using
        Return result
    End Function

    ''' <summary>Writes the lines to a file and imports it twice through the window, as its buttons do.</summary>
    Private Shared Function Import(bank As String, ParamArray lines() As String) As List(Of String)
        Dim file As String = Path.GetTempFileName()
        System.IO.File.WriteAllLines(file, lines)
        Dim messages As New List(Of String)
        Using form As New IntraSell_Buchhaltung.ImportBankkontoBewegungen
            form.Show()
            Pump()
            ' The second run over the same file must leave the table as it was after the first, as
            ' the returned list shows.
            For i = 1 To 2
                messages.AddRange(CloseDialogs(Sub() IntraSell_Buchhaltung.ImportiereDatei(form, file, bank)))
                ' The label counts every line of the file, header and skipped lines included, e.g.
                ' 3 for the HelloBank file.
                Assert.Equal(CStr(lines.Length), form.LabelStatus.Text)
            Next
        End Using
        ' No modal message may come up in either run.
        Assert.Empty(messages)
        Return Movements()
    End Function

    ''' <summary>
    ''' Ten days back lies inside the window of every format.
    ''' </summary>
    Private Shared ReadOnly Recent As Date = Today.AddDays(-10)

    <Fact>
    Public Sub HelloBankRecentLinesAreImported()
        Dim rows = Import("HelloBank",
            "IBAN;Auszugsnummer;Buchungsdatum;Valutadatum;Umsatzzeit;Zahlungsreferenz;Waehrung;Betrag;Buchungstext;Buchungstext2",
            $"AT111;00012;{Recent:yyyy-MM-dd};{Recent:yyyy-MM-dd};2026-01-01-10.00.00.000000;RE 4711;EUR;-1.234,56;Miete;Dezember",
            $"AT111;00002;{Today.AddDays(-200):yyyy-MM-dd};{Today.AddDays(-200):yyyy-MM-dd};x;;EUR;10,00;Alt;")
        ' The German amount -1.234,56 is stored as -1234.56, the text joins Buchungstext and
        ' Buchungstext2 with a space, and the 200-day-old line is left out.
        Assert.Equal({$"AT111|{Recent:yyyy-MM-dd}|-1234.56|Miete Dezember"}, rows)
    End Sub

    <Fact>
    Public Sub EasyBankRecentLinesAreImported()
        Dim rows = Import("EasyBank",
            "IBAN;Text;Buchungsdatum;Valutadatum;Betrag;Verwendungszweck",
            $"AT222;Gutschrift Kunde;{Recent:dd.MM.yyyy};{Recent:dd.MM.yyyy};2.500,10;RE 12",
            $"AT222;Alt;{Today.AddDays(-200):dd.MM.yyyy};{Today.AddDays(-200):dd.MM.yyyy};1,00;x")
        ' EasyBank dates come as dd.MM.yyyy, the amount 2.500,10 becomes 2500.10, and the text is
        ' taken from the Text column.
        Assert.Equal({$"AT222|{Recent:yyyy-MM-dd}|2500.10|Gutschrift Kunde"}, rows)
    End Sub

    <Fact>
    Public Sub VisaLinesOfTheLast730DaysAreImported()
        ' 800 days lies beyond the 730-day window, while 400 days lies inside it.
        Dim old As Date = Today.AddDays(-800)
        Dim rows = Import("Visa",
            """Buchungsdatum"";""Umsatzzeit"";""Valutadatum"";""Text"";""Karte"";""Waehrung"";""Betrag""",
            $"""{Today.AddDays(-400):dd.MM.yyyy}"";""{Today.AddDays(-400):dd.MM.yyyy}"";""{Today.AddDays(-399):dd.MM.yyyy}"";""Hotel Wien"";""4111"";""EUR"";""-89,90""",
            $"""{old:dd.MM.yyyy}"";""{old:dd.MM.yyyy}"";""{old:dd.MM.yyyy}"";""Alt"";""4111"";""EUR"";""-1,00""")
        ' The quotes are stripped, the card number takes the place of the IBAN, and the booking
        ' date is stored rather than the value date one day later.
        Assert.Equal({$"4111|{Today.AddDays(-400):yyyy-MM-dd}|-89.90|Hotel Wien"}, rows)
    End Sub

    <Fact>
    Public Sub FailingLineIsReportedAndTheNextImported()
        Dim file As String = Path.GetTempFileName()
        ' The first line has only three fields, and the second is a complete, recent HelloBank
        ' line.
        System.IO.File.WriteAllLines(file, {"AT111;1;2026-01-01", $"AT111;00012;{Recent:yyyy-MM-dd};{Recent:yyyy-MM-dd};x;;EUR;5,00;Nach;Fehler"})
        Using form As New IntraSell_Buchhaltung.ImportBankkontoBewegungen
            form.Show()
            Pump()
            ' Exactly one modal message reports the failing line.
            Assert.Single(CloseDialogs(Sub() IntraSell_Buchhaltung.ImportiereDatei(form, file, "HelloBank")))
        End Using
        ' The failure does not stop the import of the next line.
        Assert.Equal({$"AT111|{Recent:yyyy-MM-dd}|5.00|Nach Fehler"}, Movements())
    End Sub

    <Fact>
    Public Sub WindowShowsMovementsFromDateAndFilters()
        ' Adds movements 10, 30 and 100 days back.
        For Each m In {(10, "Miete Dezember", -500D), (30, "Strom", -80.5D), (100, "Versicherung", -120D)}
            Exec("insert into `umsaetze-girokonto` (IBAN, Buchungsdatum, Betrag, Buchungstext) values ('AT1', @p0, @p1, @p2)", Today.AddDays(-m.Item1), m.Item3, m.Item2)
        Next
        Using form As New IntraSell_Buchhaltung.ImportBankkontoBewegungen
            Dim shown = Function() form.DataGridView1.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).
                                        Select(Function(r) $"{r.Cells(3).Value} {r.Cells(4).FormattedValue}").OrderBy(Function(x) x).ToList()
            ' Opening the window must raise no modal message.
            Assert.Empty(CloseDialogs(Sub()
                                          form.Show()
                                          Pump()
                                      End Sub))
            ' By default the 100-day-old movement is hidden, so the initial from-date lies between
            ' 30 and 100 days back.
            Assert.Equal({"Miete Dezember -500,00", "Strom -80,50"}, shown())
            ' Moving the from-date to 120 days back brings that movement in.
            form.DtpDatumAb.Value = Today.AddDays(-120)
            Pump()
            Assert.Equal({"Miete Dezember -500,00", "Strom -80,50", "Versicherung -120,00"}, shown())
            ' The filter matches part of the text.
            form.TextBoxFilter.Text = "iete"
            Pump()
            Assert.Equal({"Miete Dezember -500,00"}, shown())
        End Using
    End Sub

    <Fact>
    Public Sub CheckBoxesShowTheFlags()
        ' One movement is flagged as booked and imported, and the other has both flags off.
        Exec("insert into `umsaetze-girokonto` (IBAN, Buchungsdatum, Betrag, Buchungstext, ImportInBuchhaltung, Importiert) values
              ('AT1', @p0, 10, 'Gebucht', 1, 1), ('AT1', @p0, 20, 'Offen', 0, 0)", Today.AddDays(-1))
        Using form As New IntraSell_Buchhaltung.ImportBankkontoBewegungen
            form.Show()
            Pump()
            ' Columns 5 and 11 show the two flags as check boxes.
            Assert.Equal({"Gebucht True True", "Offen False False"}, form.DataGridView1.Rows.Cast(Of DataGridViewRow).
                Select(Function(r) $"{r.Cells(3).Value} {r.Cells(5).FormattedValue} {r.Cells(11).FormattedValue}").OrderBy(Function(x) x))
        End Using
    End Sub
End Class
