' Shows checking-account transactions loaded from the current database from a chosen start date
' onward. It lets the user import CSV files through ImportiereDatei, open a single transaction in
' the ImportBankkontoBewegung dialog, and filter the grid by booking text. On load, the form sets
' the date picker to 90 days back, which raises ValueChanged, which in turn calls LadeDaten to
' fill the grid. The three import buttons differ only in the format string they pass along.
Imports IntraSell_DLL

Public Class ImportBankkontoBewegungen
    Private Sub ImportBankkontoBewegungen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The adapter must point at the current database before the date change below triggers
            ' the first Fill.
            Umsaetze_girokontoTableAdapter.Connection.ConnectionString = FunctionsDB.CurrentDB.ConnectionString
            ' For example, on the 100th day of a year this gives the 10th day. Changing the value
            ' raises DtpDatumAb_ValueChanged, which loads the data.
            DtpDatumAb.Value = Today.AddDays(-90)

            IntraSell_Net_Base.ModuleStyle.StyleForm(Me)

        Catch ex As Exception
            ModuleMessages.HandleAppError(ex, Nothing, False)
        End Try
    End Sub

    Private Sub DtpDatumAb_ValueChanged(sender As Object, e As EventArgs) Handles DtpDatumAb.ValueChanged
        Try
            LadeDaten(DtpDatumAb.Value)
        Catch ex As Exception
            ModuleMessages.HandleAppError(ex, Nothing, False)
        End Try
    End Sub

    Sub LadeDaten(DatumAb As Date)
        Try
            ' Reapplied on every load, so the grid follows whichever database is current at that
            ' moment.
            Umsaetze_girokontoTableAdapter.Connection.ConnectionString = FunctionsDB.CurrentDB.ConnectionString
            ' DatumAb is passed as the query parameter, so only movements from that date onward
            ' are loaded into the table.
            Umsaetze_girokontoTableAdapter.Fill(DsBankkontoUmsaetze._umsaetze_girokonto, DatumAb)
        Catch ex As Exception
            ModuleMessages.HandleAppError(ex, Nothing, False)
        End Try
    End Sub

    Private Sub BtnImportiereCSVDatei_Click(sender As Object, e As EventArgs) Handles BtnImportiereCSVDatei.Click
        Try
            Dim Datei As String = "C:\Users\Cynodor\Google Drive\Business\Buchhaltung\Banken\Direktanalge\umsaetze-girokonto_10000_00000000000_EUR.csv"

            'File selection 
            Dim dlg As New OpenFileDialog
            dlg.ShowDialog()
            Datei = dlg.FileName

            ' If the dialog is cancelled, FileName is empty, the existence check fails and nothing
            ' is imported.
            If System.IO.File.Exists(Datei) Then
                ImportiereDatei(Me, Datei, "HelloBank")
            End If
        Catch ex As Exception
            ModuleMessages.HandleAppError(ex, Nothing, False)
        End Try
    End Sub

    Private Sub BtnImportiereCSVDateiEasyBank_Click(sender As Object, e As EventArgs) Handles BtnImportiereCSVDateiEasyBank.Click
        Try
            'File selection 
            Dim dlg As New OpenFileDialog
            dlg.ShowDialog()
            Dim Datei As String = dlg.FileName

            If System.IO.File.Exists(Datei) Then
                ImportiereDatei(Me, Datei, "EasyBank")
            End If
        Catch ex As Exception
            ModuleMessages.HandleAppError(ex, Nothing, False)
        End Try
    End Sub

    Private Sub BtnImportiereCSVDateiVisa_Click(sender As Object, e As EventArgs) Handles BtnImportiereCSVDateiVisa.Click
        Try
            'File selection 
            Dim dlg As New OpenFileDialog
            dlg.ShowDialog()
            Dim Datei As String = dlg.FileName

            If System.IO.File.Exists(Datei) Then
                ImportiereDatei(Me, Datei, "Visa")
            End If
        Catch ex As Exception
            ModuleMessages.HandleAppError(ex, Nothing, False)
        End Try
    End Sub

    Private Sub DataGridView1_RowHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridView1.RowHeaderMouseClick
        ShowImportDialog()
    End Sub

    Private Sub ShowImportDialog()
        Try
            ' Current is late-bound here. Its row is handed to the dialog before showing it. If no
            ' row is selected, this throws and the error handler reports it.
            ImportBankkontoBewegung.row = UmsaetzegirokontoBindingSource.Current.row
            ImportBankkontoBewegung.ShowDialog()
        Catch ex As Exception
            ModuleMessages.HandleAppError(ex, Nothing, False)
        End Try
    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        Dim grid = DirectCast(sender, DataGridView)

        ' Requiring RowIndex >= 0 ignores clicks on the column header. Only the button column
        ' opens the dialog.
        If TypeOf grid.Columns(e.ColumnIndex) Is DataGridViewButtonColumn AndAlso e.RowIndex >= 0 Then
            ShowImportDialog()
        End If

    End Sub

    Private Sub TextBoxFilter_TextChanged(sender As Object, e As EventArgs) Handles TextBoxFilter.TextChanged
        Try
            ' Single quotes are doubled so that input like O'Brien does not break the filter
            ' expression. Empty input gives '%%', which matches any text.
            UmsaetzegirokontoBindingSource.Filter = String.Format("Buchungstext Like '%{0}%'", TextBoxFilter.Text.Replace("'", "''"))
        Catch ex As Exception
            ModuleMessages.HandleAppError(ex, Nothing, False)
        End Try
    End Sub
End Class
