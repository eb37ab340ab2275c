' Stand-in for IntraSell_Net_Reports, the maker's report window, which cannot be had here.
Namespace IntraSell_Net_Reports
    ''' <summary>A window holding one docked report control.</summary>
    Public Class ReportViewer
        Inherits Form

        Private ReadOnly Viewer As New Global.Microsoft.Reporting.WinForms.ReportViewer With {.Dock = DockStyle.Fill}

        Public Sub New()
            Text = "Auswertung"
            ClientSize = New Size(1000, 650)
            Controls.Add(Viewer)
        End Sub

        Public Function GetReportViewer() As Global.Microsoft.Reporting.WinForms.ReportViewer
            Return Viewer
        End Function
    End Class
End Namespace
