' Stand-in for Microsoft.Reporting.WinForms (Microsoft's ReportViewer), a report renderer that no
' registry here serves. It renders no layout: it reads the embedded .rdlc, takes the data source
' named as the report's DataSet and shows its rows in a grid, with the report's fields as columns.
Namespace Microsoft.Reporting.WinForms
    Public Class ReportDataSource
        Public Property Name As String
        Public Property Value As Object

        Public Sub New(name As String, value As Object)
            Me.Name = name
            Me.Value = value
        End Sub
    End Class

    Public Class LocalReport
        ''' <summary>The manifest resource name of the .rdlc, for example IntraSell_Buchhaltung.MWST.rdlc.</summary>
        Public Property ReportEmbeddedResource As String
        Public ReadOnly Property DataSources As New List(Of ReportDataSource)
    End Class

    Public Class ReportViewer
        Inherits UserControl

        Public ReadOnly Property LocalReport As New LocalReport
        Private ReadOnly Grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .AutoGenerateColumns = False}
        Private ReadOnly LabelFehler As New Label With {.Dock = DockStyle.Fill, .ForeColor = Color.DarkRed, .Visible = False}

        Public Sub New()
            Controls.Add(Grid)
            Controls.Add(LabelFehler)
        End Sub

        ''' <summary>Shows the report's data, or the error that stops it, in the control.</summary>
        Public Sub RefreshReport()
            Try
                Dim rdl As XDocument = LoadReport()
                Dim ns As XNamespace = rdl.Root.Name.Namespace
                Dim dataSet As XElement = rdl.Root.Element(ns + "DataSets").Element(ns + "DataSet")
                Dim dataSetName As String = dataSet.Attribute("Name").Value
                Dim source = LocalReport.DataSources.FirstOrDefault(Function(d) d.Name = dataSetName)
                If source Is Nothing Then Throw New InvalidOperationException($"Für das DataSet '{dataSetName}' des Berichts wurde keine Datenquelle angegeben.")
                Grid.Columns.Clear()
                For Each field In dataSet.Element(ns + "Fields").Elements(ns + "Field")
                    Dim name As String = field.Attribute("Name").Value
                    Grid.Columns.Add(New DataGridViewTextBoxColumn With {.Name = name, .HeaderText = name, .DataPropertyName = field.Element(ns + "DataField").Value})
                Next
                Grid.DataSource = source.Value
                LabelFehler.Visible = False
                Grid.Visible = True
            Catch ex As Exception
                LabelFehler.Text = "Bei der Berichtsverarbeitung ist ein Fehler aufgetreten: " & ex.Message
                Grid.Visible = False
                LabelFehler.Visible = True
            End Try
        End Sub

        Private Function LoadReport() As XDocument
            For Each asm In AppDomain.CurrentDomain.GetAssemblies().Where(Function(a) Not a.IsDynamic)
                Dim stream = asm.GetManifestResourceStream(LocalReport.ReportEmbeddedResource)
                If stream IsNot Nothing Then
                    Using stream
                        Return XDocument.Load(stream)
                    End Using
                End If
            Next
            Throw New FileNotFoundException($"Die Berichtsdefinition '{LocalReport.ReportEmbeddedResource}' wurde nicht gefunden.")
        End Function
    End Class
End Namespace
