' Lets the user book one imported giro account transaction. The caller sets row before the form
' loads. Load copies the amount, date, IBAN and booking text into the controls and fills the
' group, customer and open-invoice lists from the database. Choosing an open invoice fills in its
' customer, a group and a VAT rate, and choosing a group derives the VAT rate through
' GetMWSTVonGruppe. ButtonKassenbuchung writes the edited values back into row and passes it to
' ImportiereRow, marking it as imported only when that call returns without an exception.
Imports IntraSell_DLL
Imports IntraSell_Net_Base

Public Class ImportBankkontoBewegung
    Private _row As dsBankkontoUmsaetze._umsaetze_girokontoRow
    Public Sub ImportBankkontoBewegung_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            ' Reads through the row property, so row must be assigned before the form is shown or
            ' loading fails into HandleAppError.
            TextBoxBetrag.Text = row.Betrag
            Me.DateTimePickerDatum.Value = row.Buchungsdatum
            Me.TextBoxIBAN.Text = row.IBAN
            Me.TextBoxBuchungstext.Text = row.Buchungstext

            ModuleCommons.FillComboBox(Me.ComboBoxGruppe, "select Id, GruppeName from buchGruppen order by GruppeName", "GruppeName", "Id")

            ModuleCommons.FillComboBox(Me.ComboBoxKunde, "select idnr, Firma from ofAdressen where Status='Kunde' order by Firma", "Firma", "Idnr")

            ' Lists only unpaid outgoing invoices (Typ 'AR'), newest number first, labelled as
            ' number, company and gross sum, e.g. "1042-Firma 120.00".
            Dim select1 As String = "select Nummer, concat (Nummer, '-', Firma, ' ' ,  SummeBrutto) as OffeneRechnung
                                        from buchvorgang v, ofAdressen a 
                                        where a.IdNr = v.KundNr 
                                        and   v.Bezahlt = False
                                        and   v.Typ = 'AR'
                                        order by Nummer DESC"
            ModuleCommons.FillComboBox(Me.ComboBoxRechnung, select1, "OffeneRechnung", "Nummer")

            ' Preselects the customer whose Idnr is 1 until an invoice or the user chooses
            ' another.
            Me.ComboBoxKunde.SelectedValue = 1

            ModuleStyle.StyleForm(Me)
        Catch ex As Exception
            HandleAppError(ex)
        End Try
    End Sub

    Public Sub ButtonKassenbuchung_Click(sender As Object, e As EventArgs) Handles ButtonKassenbuchung.Click
        Try
            Try
                Me.Cursor = Cursors.WaitCursor
                ' Every edited control value is copied into row before ImportiereRow, because that
                ' call reads the row rather than the form.
                row.ImportInGruppe = ComboBoxGruppe.SelectedValue
                row.MitMwSt = Me.CheckBoxMitMWST.Checked
                ' With the checkbox cleared, MWST is left untouched, so the row keeps whatever
                ' rate it already held.
                If (Me.CheckBoxMitMWST.Checked) Then
                    row.MWST = TextBoxMWST.Text
                End If
                row.IDNR = ComboBoxKunde.SelectedValue
                ' Without a numeric invoice selection, RechnungsNummer keeps its earlier value
                ' instead of being cleared.
                If (IsNumeric(ComboBoxRechnung.SelectedValue)) Then
                    row.RechnungsNummer = ComboBoxRechnung.SelectedValue
                End If
                row.Betrag = TextBoxBetrag.Text
                row.Datei = TextBoxFile.Text
                row.Buchungsdatum = Me.DateTimePickerDatum.Value
                ImportiereRow(row)
                ' Set only after ImportiereRow returns, so a failing import leaves the flag unset
                ' and the button turns red instead of green.
                row.ImportInBuchhaltung = True
                Me.ButtonKassenbuchung.ForeColor = Color.Green
                Dim m As New Achtung()
                m.ShowMessage("Buchunge durchgeführt", "Die Buchung wurde erfolreich durchgeführt!", Nothing)
                m.Show()
            Catch ex As Exception
                HandleAppError(ex)
                Me.ButtonKassenbuchung.ForeColor = Color.Red

            End Try
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub ComboBoxRechnung_SelectedValueChanged(sender As Object, e As EventArgs) Handles ComboBoxRechnung.SelectedValueChanged
        Try
            ' Fills in details only for a positive invoice number; anything that throws here is
            ' dropped without a message.
            If (ComboBoxRechnung.SelectedValue > 0) Then
                Dim select1 As String = String.Format("select KundNr from buchVorgang where Typ='AR' and Nummer={0}", CLng(ComboBoxRechnung.SelectedValue))
                Dim kunde As Object = IntraSell_DLL.FunctionsVars.FirstRow(select1)
                Me.ComboBoxKunde.SelectedValue = kunde
                ' Setting the group fires ComboBoxGruppe_SelectedValueChanged, which sets its own
                ' rate and checkbox state.
                Me.ComboBoxGruppe.SelectedValue = IntraSell_DLL.FunctionsVars.FirstRow("select id from buchGruppen where FinanzOnlineNr=9040")
                ' These run after that handler, so the checkbox is checked and the rate reads 20
                ' regardless of what the group yielded.
                Me.CheckBoxMitMWST.Checked = True
                Me.TextBoxMWST.Text = "20"

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub CheckBoxMitMWST_Click(sender As Object, e As EventArgs) Handles CheckBoxMitMWST.Click

    End Sub

    Private Sub ComboBoxRechnung_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxRechnung.SelectedIndexChanged

    End Sub

    Private Sub CheckBoxMitMWST_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxMitMWST.CheckedChanged
        ' Keeps a rate the user already typed and only derives one from the group when the field
        ' is not numeric; unchecking clears the rate.
        If (Me.CheckBoxMitMWST.Checked) Then
            If (Not IsNumeric(TextBoxMWST.Text)) Then
                TextBoxMWST.Text = GetMWSTVonGruppe()
            End If
        Else
            TextBoxMWST.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Looks up FinanzOnlineNrUst for the selected group. "029" gives "10", and any other non-null
    ''' value gives "20". A missing or non-numeric selection, a null value or an error also falls
    ''' through to "20".
    ''' </summary>
    Public Function GetMWSTVonGruppe()
        Try
            If (Me.ComboBoxGruppe.SelectedValue IsNot Nothing) Then
                If (IsNumeric(Me.ComboBoxGruppe.SelectedValue)) Then
                    Dim sel1 As String = String.Format("select FinanzOnlineNrUst from buchGruppen where ID={0}", CLng(Me.ComboBoxGruppe.SelectedValue))
                    Dim finanzOnlineNrUst = IntraSell_DLL.FunctionsVars.FirstRow(sel1)
                    If (Not IsDBNull(finanzOnlineNrUst)) Then
                        If (finanzOnlineNrUst = "029") Then
                            Return "10"
                        End If
                        Return "20"
                    End If
                End If
            End If
        Catch ex As Exception
            HandleAppError(ex)
        End Try
        Return "20"
    End Function

    Private Sub btnZeigeRechnung_Click(sender As Object, e As EventArgs) Handles btnZeigeRechnung.Click
        Try
            Dim vorgang As New IntraSell_Net_Base.IntraSellVorgangCommand()
            vorgang.command = IntraSell_Net_Base.IntraSellCommands.ShowVorgang
            vorgang.Typ = "AR"
            ' Opens the invoice whose number is selected, via a ShowVorgang command of type "AR".
            vorgang.Nummer = ComboBoxRechnung.SelectedValue
            ModuleGlobal.RequestCommandDirekt(vorgang)
        Catch ex As Exception
            HandleAppError(ex)
        End Try
    End Sub

    Private Sub ComboBoxGruppe_SelectedValueChanged(sender As Object, e As EventArgs) Handles ComboBoxGruppe.SelectedValueChanged
        Try
            Dim res = GetMWSTVonGruppe()
            ' The string rate is compared with zero by late-bound conversion, so "10" or "20"
            ' fills the field and checks the box.
            If (res > 0) Then
                Me.TextBoxMWST.Text = res
            Else
                Me.TextBoxMWST.Text = ""
            End If
            Me.CheckBoxMitMWST.Checked = res > 0
        Catch ex As Exception
            HandleAppError(ex)
        End Try
    End Sub

    Private Sub ButtonSelectFile_Click(sender As Object, e As EventArgs) Handles ButtonSelectFile.Click
        Try
            Dim dlgOpen As New OpenFileDialog()
            ' Only a chosen file is taken; cancelling keeps the file chosen before.
            If dlgOpen.ShowDialog() = DialogResult.OK Then TextBoxFile.Text = dlgOpen.FileName
        Catch ex As Exception
            HandleAppError(ex)
        End Try
    End Sub

    Private Sub ButtonAddGruppe_Click(sender As Object, e As EventArgs) Handles ButtonAddGruppe.Click
        Try
            ' Opens the Konten form so a group can be added. Groups created there do not appear in
            ' ComboBoxGruppe, because the list is only filled during Load.
            Konten.Show()
        Catch ex As Exception
            HandleAppError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Must be set by the caller before showing the form. The booking button writes the user's
    ''' edits straight into this row.
    ''' </summary>
    Public Property row As dsBankkontoUmsaetze._umsaetze_girokontoRow
        Get
            Return Me._row
        End Get
        Set(value As dsBankkontoUmsaetze._umsaetze_girokontoRow)
            Me._row = value
        End Set
    End Property
End Class
