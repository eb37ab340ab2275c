''' <summary>
''' Drives the booking of a bank movement into the cash book, both directly through
''' ModuleBuchhaltung.ImportiereRow and through the ImportBankkontoBewegung dialog. The constructor
''' seeds six groups, two addresses, two invoices and one movement of 120 three days back. Movement
''' reloads that movement as a typed row, and Book fills it the way the dialog would, books it and
''' returns buchkassabuch ordered by KBID. The tests then check how an amount with VAT is split into
''' a net entry and a VAT entry that point at each other through AuszId_MWST, and what happens when
''' a group is missing or another session writes meanwhile.
''' </summary>
Public Class BuchungTests
    Inherits TestDb

    ''' <summary>
    ''' Holds what ExecuteScalar returns for the seeding batch, which is the value of its final
    ''' select last_insert_id().
    ''' </summary>
    Private ReadOnly MovementId As Object

    Public Sub New()
        Exec("insert into buchgruppen (ID, GruppeName, FinanzOnlineNr, FinanzOnlineNrUst) values
              (1, 'Erlöse 20%', '9040', '022'), (2, 'MWST 20', null, null), (3, 'MWST 10', null, null),
              (4, 'Vorsteuer', null, '060r'), (5, 'Büro', '9230', null), (6, 'Erlöse 10%', '9040', '029')")
        Exec("insert into ofAdressen (IDNR, Firma, Status) values (1, 'Barverkauf', 'Kunde'), (5, 'Muster GmbH', 'Kunde')")
        ' Invoice 4711 of customer 5 is unpaid, while 4712 is marked paid, so only 4711 counts as
        ' open.
        Exec("insert into buchvorgang (Typ, Nummer, KundNr, Bezahlt, SummeBrutto) values ('AR', 4711, 5, 0, 120), ('AR', 4712, 1, 1, 50)")
        ' The date three days back keeps the movement inside the 30-day window that Movement
        ' loads.
        MovementId = Exec("insert into `umsaetze-girokonto` (IBAN, Buchungsdatum, Betrag, Buchungstext) values ('AT611', @p0, 120, 'Zahlung RE 4711'); select last_insert_id()", Today.AddDays(-3))
    End Sub

    ''' <summary>
    ''' Loads the movements booked within the last 30 days through the typed adapter and returns the
    ''' first, which in these tests is the single seeded movement.
    ''' </summary>
    Private Shared Function Movement() As dsBankkontoUmsaetze._umsaetze_girokontoRow
        Dim ds As New dsBankkontoUmsaetze
        Dim ta As New dsBankkontoUmsaetzeTableAdapters.umsaetze_girokontoTableAdapter
        ' Points the adapter at the program's current database, the same one that Exec and Query
        ' use.
        ta.Connection.ConnectionString = IntraSell_DLL.FunctionsDB.CurrentDB.ConnectionString
        ta.Fill(ds._umsaetze_girokonto, Today.AddDays(-30))
        Return ds._umsaetze_girokonto.Rows(0)
    End Function

    ''' <summary>Books the movement with these values, as the dialog sets them, and returns the cash book entries.</summary>
    Private Shared Function Book(betrag As Decimal, gruppe As Integer, mitMwSt As Boolean, Optional rechnung As Integer = 0) As DataTable
        Dim row = Movement()
        row.Betrag = betrag
        row.ImportInGruppe = gruppe
        row.MitMwSt = mitMwSt
        ' The rate is set only with VAT, and the booking splits by it, e.g. 120 at 20 gives 100
        ' net and 20 VAT.
        If mitMwSt Then row.MWST = 20
        ' Address 5 is the seeded customer of invoice 4711.
        row.IDNR = 5
        If rechnung > 0 Then row.RechnungsNummer = rechnung
        row.Datei = "beleg.pdf"
        ' Any modal message raised while booking fails the test here, because CloseDialogs returns
        ' the titles of the windows it closed.
        Assert.Empty(CloseDialogs(Sub() ModuleBuchhaltung.ImportiereRow(row)))
        Return Query("select KBID, Gruppe, BetragEingang, BetragAusgang, AuszId_MWST, VorgangTyp, VorgangNummer, Konto, Datei from buchkassabuch order by KBID")
    End Function

    <Fact>
    Public Sub IncomingWithInvoiceIsSplitAndLinked()
        ' Invoice 4711 for 120 at 20%: 120 / 1.2 = 100 net in group 1 and 20 in group 2, the group
        ' named MWST 20.
        Dim k = Book(120D, 1, True, 4711)
        Assert.Equal(2, k.Rows.Count)
        Dim net = k.Rows(0), vat = k.Rows(1)
        ' The amounts are compared as text in the current culture, so the test expects a decimal
        ' comma.
        Assert.Equal({"1 100,00", "2 20,00"}, {$"{net("Gruppe")} {net("BetragEingang")}", $"{vat("Gruppe")} {vat("BetragEingang")}"})
        ' Each entry's AuszId_MWST holds the other's KBID, so the pair can be found from either
        ' side.
        Assert.Equal(vat("KBID"), net("AuszId_MWST"))
        Assert.Equal(net("KBID"), vat("AuszId_MWST"))
        For Each r As DataRow In k.Rows
            Assert.Equal("AR", r("VorgangTyp"))
            Assert.Equal(4711, CInt(r("VorgangNummer")))
            Assert.Equal("AT611", r("Konto"))
        Next
        ' The movement itself is flagged as booked and imported, and it keeps the group, address
        ' and invoice number set in Book.
        Dim m = Query("select ImportInBuchhaltung, Importiert, MitMwSt, ImportInGruppe, IDNR, RechnungsNummer from `umsaetze-girokonto`").Rows(0)
        Assert.Equal({1UL, 1UL, 1UL, 1UL, 5UL, 4711UL}, m.ItemArray.Select(Function(x) Convert.ToUInt64(x)).ToArray())
    End Sub

    <Fact>
    Public Sub OutgoingIsPositiveInBetragAusgangWithInputTaxGroup()
        ' An outgoing 60 with VAT: 60 / 1.2 = 50 net in group 5 and 10 in the input-tax group 4,
        ' both as positive BetragAusgang.
        Dim k = Book(-60D, 5, True)
        Assert.Equal({"5 50,00", "4 10,00"}, k.Rows.Cast(Of DataRow).Select(Function(r) $"{r("Gruppe")} {r("BetragAusgang")}").ToArray())
        ' With no invoice chosen, neither entry carries a VorgangTyp, and BetragEingang stays
        ' empty.
        Assert.True(k.Rows.Cast(Of DataRow).All(Function(r) IsDBNull(r("BetragEingang")) AndAlso IsDBNull(r("VorgangTyp"))))
    End Sub

    <Fact>
    Public Sub WithoutSplitOneEntryOfTheWholeAmount()
        ' Without VAT the whole 35.50 goes into one entry, which has no partner in AuszId_MWST.
        Dim k = Book(-35.5D, 5, False)
        Assert.Equal(1, k.Rows.Count)
        Assert.Equal(35.5D, CDec(k.Rows(0)("BetragAusgang")))
        Assert.True(IsDBNull(k.Rows(0)("AuszId_MWST")))
    End Sub

    <Fact>
    Public Sub WithoutVatGroupNothingIsWritten()
        ' Removing group 2 takes away the group that receives the 20% share of a group 1 booking
        ' in IncomingWithInvoiceIsSplitAndLinked.
        Exec("delete from buchgruppen where ID = 2")
        Using dlg As New ImportBankkontoBewegung
            dlg.row = Movement()
            dlg.Show()
            Pump()
            dlg.ComboBoxGruppe.SelectedValue = 1
            ' The single modal window is the message about the failed booking, and the button
            ' turns red instead of green.
            Assert.Single(CloseDialogs(Sub() dlg.ButtonKassenbuchung.PerformClick()))
            Assert.Equal(Drawing.Color.Red, dlg.ButtonKassenbuchung.ForeColor)
        End Using
        ' No entry of the failed booking reaches the cash book.
        Assert.Equal(0, Query("select * from buchkassabuch").Rows.Count)
        ' What runs later on the program's connection is written, not held in the failed booking's transaction.
        IntraSell_DLL.FunctionsDB.RunSQL("update `umsaetze-girokonto` set Buchungstext = 'später'")
        Dim m = Query("select Importiert, Buchungstext from `umsaetze-girokonto`").Rows(0)
        ' Importiert stays 0, and the update made on the program's connection afterwards is
        ' visible from the test's own connection.
        Assert.Equal((0UL, "später"), (Convert.ToUInt64(m(0)), CStr(m(1))))
    End Sub

    <Fact>
    Public Sub EntriesStayLinkedWhenAnotherSessionBooksMeanwhile()
        ' Another session holds buchgruppen while the booking waits to read its VAT group, and books an entry of its own.
        Using other As New MySqlConnection(IntraSell_DLL.FunctionsDB.CurrentDB.ConnectionString)
            other.Open()
            ' The write lock makes the booking block when it reads buchgruppen, until the task
            ' below unlocks.
            Call New MySqlCommand("lock tables buchgruppen write", other).ExecuteNonQuery()
            ' After a second, the task inserts a foreign entry on its own connection, which the
            ' lock on buchgruppen does not hold up, and then releases the lock.
            Dim meanwhile = Threading.Tasks.Task.Run(Sub()
                                                         Threading.Thread.Sleep(1000)
                                                         Exec("insert into buchkassabuch (Datum, Typ, Konto, BetragEingang, Gruppe, Beschreibung) values (@p0, 'Bar', 'Bar', 5, 5, 'Andere')", Today)
                                                         Call New MySqlCommand("unlock tables", other).ExecuteNonQuery()
                                                     End Sub)
            ' Book runs on the test thread and waits on the lock, so the foreign entry is inserted
            ' while the booking waits.
            Dim k = Book(120D, 1, True)
            ' Waiting also rethrows any failure from the task.
            meanwhile.Wait()
            ' Entries are picked by group, because the foreign entry in group 5 sits among them in
            ' KBID order.
            Dim net = k.Select("Gruppe = 1")(0), vat = k.Select("Gruppe = 2")(0)
            ' The net and VAT entries still point at each other, not at the foreign KBID.
            Assert.Equal({vat("KBID"), net("KBID")}, {net("AuszId_MWST"), vat("AuszId_MWST")})
        End Using
    End Sub

    <Fact>
    Public Sub DialogAppliesItsRulesAndPosts()
        Using dlg As New ImportBankkontoBewegung
            dlg.row = Movement()
            dlg.Show()
            Pump()
            ' Loading the row fills the fields, and the amount shows in the current culture's
            ' format.
            Assert.Equal({"AT611", "Zahlung RE 4711", "120,00"}, {dlg.TextBoxIBAN.Text, dlg.TextBoxBuchungstext.Text, dlg.TextBoxBetrag.Text})
            ' Before an invoice is chosen, the customer box is on address 1.
            Assert.Equal(1, CInt(dlg.ComboBoxKunde.SelectedValue))
            ' Only the unpaid invoice 4711 is offered.
            Assert.Equal({"4711-Muster GmbH 120.00"}, dlg.ComboBoxRechnung.Items.Cast(Of DataRowView).Select(Function(v) v("OffeneRechnung")))
            dlg.ComboBoxRechnung.SelectedValue = 4711
            ' Choosing the invoice fills in its customer 5, group 1, the VAT check box and the
            ' rate 20.
            Assert.Equal({"5", "1", "True", "20"}, {dlg.ComboBoxKunde.SelectedValue, dlg.ComboBoxGruppe.SelectedValue, dlg.CheckBoxMitMWST.Checked, dlg.TextBoxMWST.Text}.Select(Function(x) CStr(x)))
            dlg.ComboBoxGruppe.SelectedValue = 6
            ' Group 6 switches the rate to 10, and unchecking the box clears it.
            Assert.Equal("10", dlg.TextBoxMWST.Text)
            dlg.CheckBoxMitMWST.Checked = False
            Assert.Equal("", dlg.TextBoxMWST.Text)
            dlg.CheckBoxMitMWST.Checked = True
            Assert.Empty(CloseDialogs(Sub() dlg.ButtonKassenbuchung.PerformClick()))
            Assert.Equal(Drawing.Color.Green, dlg.ButtonKassenbuchung.ForeColor)
            ' The confirmation is not modal, so CloseDialogs leaves it open.
            Assert.Contains(Application.OpenForms.Cast(Of Form), Function(f) f.Text = "Buchunge durchgeführt")
            Dim k = Query("select Gruppe, BetragEingang, VorgangNummer from buchkassabuch order by KBID")
            ' At 10% the 120 splits into 120 / 1.1 = 109.09 net in group 6 and 10.91 VAT in group
            ' 3, both tied to invoice 4711.
            Assert.Equal({"6 109,09 4711", "3 10,91 4711"}, k.Rows.Cast(Of DataRow).Select(Function(r) String.Join(" ", r.ItemArray)))
            ' Showing the invoice opens a window whose first control names the invoice and the
            ' customer.
            dlg.btnZeigeRechnung.PerformClick()
            Assert.Contains(Application.OpenForms.Cast(Of Form), Function(f) f.Controls.Count > 0 AndAlso f.Controls(0).Text.Contains("4711") AndAlso f.Controls(0).Text.Contains("Muster GmbH"))
        End Using
    End Sub

    <Fact>
    Public Sub ManualBookingOpensTheDialogWithACashRow()
        ' This is filled inside the dialog callback, because the dialog is closed right after it.
        Dim shown As String = Nothing
        Using main As New Main
            main.Show()
            Pump()
            ' The menu item opens the dialog modally, and CloseDialogs hands it to the callback
            ' before closing it.
            CloseDialogs(Sub() main.ManuelleBuchungToolStripMenuItem.PerformClick(),
                         Sub(f)
                             Dim d = DirectCast(f, ImportBankkontoBewegung)
                             shown = $"{d.TextBoxIBAN.Text}|{d.TextBoxBuchungstext.Text}|{d.TextBoxBetrag.Text}|{d.DateTimePickerDatum.Value.Date = Today}"
                         End Sub)
        End Using
        ' A manual booking starts on the cash account with amount 0 and today's date.
        Assert.Equal("Bar|manuelle buchung|0|True", shown)
    End Sub
End Class
