' Bookkeeping start form: on load it hides the navigator, fills the year list, points the shared
' database connection at the configured connection string and shows grouped cash book data for the
' selected year. Year and month selections reload that view only once the Loaded flag marks
' loading as finished. Menu items either fill a report viewer from a typed dataset, using the same
' connection string, or open other forms, including a manual booking dialog prefilled with a new
' transaction row. Event handlers other than Form_Verlassen catch exceptions and pass them to
' HandleAppError.
Imports System.Data
Imports System.Windows.Forms
Imports IntraSell_DLL
Imports Microsoft.Reporting.WinForms

Public Class Main
    Inherits IntraSell_Net_Base.AbstractForm
    ''' <summary>
    ''' Becomes True only as the last data step of Main_Load, so the SelectedValueChanged raised
    ''' while FillJahr sets SelectedIndex does not load data before InitConn has run.
    ''' </summary>
    Dim Loaded As Boolean = False
    Private Sub Main_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ParentBindingNavigator.Visible = False
            ' Must run before LadeDaten, because cbJahr.Text supplies the year; this first load
            ' passes Nothing for the month.
            FillJahr()
            InitConn()
            UcKassabuchGruppiert1.LadeDaten(cbJahr.Text, Nothing)
            Loaded = True
            IntraSell_Net_Base.ModuleStyle.StyleForm(Me)

        Catch ex As Exception
            HandleAppError(ex, Nothing, False)
        End Try
    End Sub
    Private Sub Form_Verlassen() Handles Me.Verlassen
        Me.Close()
    End Sub
    Public Sub InitConn()

        Dim cs As New ClassSettings
        ' An already open connection keeps its current connection string; the settings value is
        ' only applied to a closed connection.
        If FunctionsDB.CurrentDB.State = ConnectionState.Open Then
            Exit Sub
        End If
        FunctionsDB.CurrentDB.ConnectionString = cs.Read("intrasell_daten_2_ConnectionString")
    End Sub
    Public Sub FillJahr()
        ' Adds 11 entries, from the current year Y down to Y-10, newest first, so index 0 selects
        ' the current year.
        For i As Integer = 0 To 10
            cbJahr.Items.Add(Today.Year - i)
        Next
        cbJahr.SelectedIndex = 0
    End Sub
    Private Sub cbJahr_SelectedValueChanged(sender As Object, e As EventArgs) Handles cbJahr.SelectedValueChanged
        Try
            If Loaded = True Then
                ' A year change always reloads with Nothing as the month, even when a month is
                ' selected in cbMonat.
                UcKassabuchGruppiert1.LadeDaten(cbJahr.Text, Nothing)
            End If

        Catch ex As Exception
            HandleAppError(ex, Nothing, False)
        End Try
    End Sub

    Private Sub cbMonat_SelectedValueChanged(sender As Object, e As EventArgs) Handles cbMonat.SelectedValueChanged
        Try
            If Loaded = True Then
                UcKassabuchGruppiert1.LadeDaten(cbJahr.Text, cbMonat.Text)
            End If

        Catch ex As Exception
            HandleAppError(ex, Nothing, False)
        End Try
    End Sub

    Private Sub MWSTAuswertungFürFONToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MWSTAuswertungFürFONToolStripMenuItem.Click
        Try
            Dim ReportViewer As New IntraSell_Net_Reports.ReportViewer
            ' The embedded viewer control is filled by ShowReport_MWST before its hosting form is
            ' shown.
            Dim ReportViewer1 As ReportViewer = ReportViewer.GetReportViewer
            ShowReport_MWST(ReportViewer1, "MWST.rdlc")

            ReportViewer.Show()
        Catch ex As Exception
            HandleAppError(ex, Nothing, False)
        End Try
    End Sub
    Sub ShowReport_MWST(ByVal ReportViewer1 As ReportViewer, ByVal reportName As String)
        Try
            Dim dsReport As New dsKassa
            Dim taReport As New dsKassaTableAdapters.buch_mwst_monatsweiseTableAdapter
            ' Gives the adapter the same connection string as FunctionsDB.CurrentDB, so the report
            ' reads the database chosen in InitConn.
            taReport.Connection.ConnectionString = FunctionsDB.CurrentDB.ConnectionString
            ' With constraints off, Fill loads rows that break dataset constraints such as keys or
            ' non-null columns instead of throwing.
            dsReport.EnforceConstraints = False
            taReport.Fill(dsReport.buch_mwst_monatsweise)


            ' The resource name is the assembly namespace prefix plus the file name, so reportName
            ' must match an embedded .rdlc file exactly.
            ReportViewer1.LocalReport.ReportEmbeddedResource = "IntraSell_Buchhaltung." & reportName
            ' The data source name must match the dataset name used inside the report definition,
            ' or the report finds no data.
            Dim rds As New ReportDataSource("buch_mwst_monatsweise", dsReport.buch_mwst_monatsweise)
            ReportViewer1.LocalReport.DataSources.Add(rds)
            ReportViewer1.RefreshReport()

        Catch ex As Exception
            HandleAppError(ex, Nothing, False)
        End Try

    End Sub

    Private Sub AnlagenAFAToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AnlagenAFAToolStripMenuItem.Click
        Try
            Dim ReportViewer As New IntraSell_Net_Reports.ReportViewer
            Dim ReportViewer1 As ReportViewer = ReportViewer.GetReportViewer
            ShowReport_Anlagen(ReportViewer1, "Anlagen.rdlc")

            ReportViewer.Show()
        Catch ex As Exception
            HandleAppError(ex, Nothing, False)
        End Try
    End Sub
    ''' <summary>
    ''' Follows the same fill-then-bind steps as ShowReport_MWST, with the asset evaluation table
    ''' and report.
    ''' </summary>
    Sub ShowReport_Anlagen(ByVal ReportViewer1 As ReportViewer, ByVal reportName As String)
        Try
            Dim dsReport As New dsAnlagen
            Dim taReport As New dsAnlagenTableAdapters.buchAnlagenAuswertungTableAdapter
            taReport.Connection.ConnectionString = FunctionsDB.CurrentDB.ConnectionString

            dsReport.EnforceConstraints = False

            taReport.Fill(dsReport.buchAnlagenAuswertung)

            ReportViewer1.LocalReport.ReportEmbeddedResource = "IntraSell_Buchhaltung." & reportName
            Dim rds As New ReportDataSource("buchAnlagenAuswertung", dsReport.buchAnlagenAuswertung)
            ReportViewer1.LocalReport.DataSources.Add(rds)
            ReportViewer1.RefreshReport()

        Catch ex As Exception
            HandleAppError(ex, Nothing, False)
        End Try

    End Sub

    Private Sub KontobewegungenCSVToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KontobewegungenCSVToolStripMenuItem.Click
        Try
            ' Uses the form's default instance, so repeated clicks show the same window rather
            ' than opening new ones.
            ImportBankkontoBewegungen.Show()
        Catch ex As Exception
            HandleAppError(ex, Nothing, False)
        End Try
    End Sub

    Private Sub AnlagenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AnlagenToolStripMenuItem.Click
        Try
            Anlagen.Show()
        Catch ex As Exception
            HandleAppError(ex, Nothing, False)
        End Try
    End Sub

    Private Sub KontenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KontenToolStripMenuItem.Click
        Try
            Konten.Show()
        Catch ex As Exception
            HandleAppError(ex, Nothing, False)
        End Try
    End Sub

    Private Sub ManuelleBuchungToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ManuelleBuchungToolStripMenuItem.Click
        Try
            Dim dsUmsaetze As New dsBankkontoUmsaetze
            ' The new row is assigned to the dialog's row member before ShowDialog and prefilled
            ' with ID 0, amount 0, IBAN "Bar", a fixed booking text and today's date; ShowDialog
            ' blocks until the dialog closes.
            ImportBankkontoBewegung.row = dsUmsaetze._umsaetze_girokonto.NewRow
            ImportBankkontoBewegung.row.ID = 0
            ImportBankkontoBewegung.row.Betrag = 0
            ImportBankkontoBewegung.row.IBAN = "Bar"
            ImportBankkontoBewegung.row.Buchungstext = "manuelle buchung"
            ImportBankkontoBewegung.row.Buchungsdatum = Today
            ImportBankkontoBewegung.ShowDialog()

        Catch ex As Exception
            HandleAppError(ex, Nothing, False)
        End Try
    End Sub
End Class
