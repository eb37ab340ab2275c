<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ucKassabuchGruppiert
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.BuchauszahlungenbetrieblichjahrBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DsKassa = New IntraSell_Buchhaltung.dsKassa()
        Me.BuchauszahlungenbetrieblichjahrTableAdapter = New IntraSell_Buchhaltung.dsKassaTableAdapters.buchauszahlungenbetrieblichjahrTableAdapter()
        Me.TextBoxSummeAusgang = New System.Windows.Forms.TextBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TextBoxSummeEingang = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBoxSumme = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.JahrDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FinanzOnlineBereichDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FinanzOnlineNrDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GruppeDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SummeAusgangDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SummeEingangDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.InBuchhaltungDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EinkommenRelevantDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UstRelevantDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BuchauszahlungenbetrieblichjahrBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsKassa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AutoGenerateColumns = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.JahrDataGridViewTextBoxColumn, Me.FinanzOnlineBereichDataGridViewTextBoxColumn, Me.FinanzOnlineNrDataGridViewTextBoxColumn, Me.GruppeDataGridViewTextBoxColumn, Me.SummeAusgangDataGridViewTextBoxColumn, Me.SummeEingangDataGridViewTextBoxColumn, Me.InBuchhaltungDataGridViewTextBoxColumn, Me.EinkommenRelevantDataGridViewTextBoxColumn, Me.UstRelevantDataGridViewTextBoxColumn})
        Me.DataGridView1.DataSource = Me.BuchauszahlungenbetrieblichjahrBindingSource
        Me.DataGridView1.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowTemplate.Height = 25
        Me.DataGridView1.Size = New System.Drawing.Size(991, 280)
        Me.DataGridView1.TabIndex = 0
        '
        'BuchauszahlungenbetrieblichjahrBindingSource
        '
        Me.BuchauszahlungenbetrieblichjahrBindingSource.DataMember = "buchauszahlungenbetrieblichjahr"
        Me.BuchauszahlungenbetrieblichjahrBindingSource.DataSource = Me.DsKassa
        '
        'DsKassa
        '
        Me.DsKassa.DataSetName = "dsKassa"
        Me.DsKassa.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'BuchauszahlungenbetrieblichjahrTableAdapter
        '
        Me.BuchauszahlungenbetrieblichjahrTableAdapter.ClearBeforeFill = True
        '
        'TextBoxSummeAusgang
        '
        Me.TextBoxSummeAusgang.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.TextBoxSummeAusgang.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSummeAusgang.Location = New System.Drawing.Point(54, 3)
        Me.TextBoxSummeAusgang.Name = "TextBoxSummeAusgang"
        Me.TextBoxSummeAusgang.Size = New System.Drawing.Size(100, 20)
        Me.TextBoxSummeAusgang.TabIndex = 1
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(61, 4)
        '
        'TextBoxSummeEingang
        '
        Me.TextBoxSummeEingang.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.TextBoxSummeEingang.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSummeEingang.Location = New System.Drawing.Point(160, 3)
        Me.TextBoxSummeEingang.Name = "TextBoxSummeEingang"
        Me.TextBoxSummeEingang.Size = New System.Drawing.Size(100, 20)
        Me.TextBoxSummeEingang.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 13)
        Me.Label1.Margin = New System.Windows.Forms.Padding(0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "TOTAL:"
        '
        'TextBoxSumme
        '
        Me.TextBoxSumme.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.TextBoxSumme.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSumme.Location = New System.Drawing.Point(286, 3)
        Me.TextBoxSumme.Name = "TextBoxSumme"
        Me.TextBoxSumme.Size = New System.Drawing.Size(100, 20)
        Me.TextBoxSumme.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(266, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(14, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "="
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel1.Controls.Add(Me.Label1)
        Me.FlowLayoutPanel1.Controls.Add(Me.TextBoxSummeAusgang)
        Me.FlowLayoutPanel1.Controls.Add(Me.TextBoxSummeEingang)
        Me.FlowLayoutPanel1.Controls.Add(Me.Label2)
        Me.FlowLayoutPanel1.Controls.Add(Me.TextBoxSumme)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(479, 281)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(512, 30)
        Me.FlowLayoutPanel1.TabIndex = 7
        '
        'JahrDataGridViewTextBoxColumn
        '
        Me.JahrDataGridViewTextBoxColumn.DataPropertyName = "Jahr"
        Me.JahrDataGridViewTextBoxColumn.HeaderText = "Jahr"
        Me.JahrDataGridViewTextBoxColumn.Name = "JahrDataGridViewTextBoxColumn"
        '
        'FinanzOnlineBereichDataGridViewTextBoxColumn
        '
        Me.FinanzOnlineBereichDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.FinanzOnlineBereichDataGridViewTextBoxColumn.DataPropertyName = "FinanzOnlineBereich"
        Me.FinanzOnlineBereichDataGridViewTextBoxColumn.HeaderText = "Finanz Online Bereich"
        Me.FinanzOnlineBereichDataGridViewTextBoxColumn.Name = "FinanzOnlineBereichDataGridViewTextBoxColumn"
        Me.FinanzOnlineBereichDataGridViewTextBoxColumn.Width = 123
        '
        'FinanzOnlineNrDataGridViewTextBoxColumn
        '
        Me.FinanzOnlineNrDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.FinanzOnlineNrDataGridViewTextBoxColumn.DataPropertyName = "FinanzOnlineNr"
        Me.FinanzOnlineNrDataGridViewTextBoxColumn.HeaderText = "Finanz Online Nr"
        Me.FinanzOnlineNrDataGridViewTextBoxColumn.Name = "FinanzOnlineNrDataGridViewTextBoxColumn"
        Me.FinanzOnlineNrDataGridViewTextBoxColumn.Width = 91
        '
        'GruppeDataGridViewTextBoxColumn
        '
        Me.GruppeDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.GruppeDataGridViewTextBoxColumn.DataPropertyName = "Gruppe"
        Me.GruppeDataGridViewTextBoxColumn.HeaderText = "Bezeichnung Gruppe"
        Me.GruppeDataGridViewTextBoxColumn.Name = "GruppeDataGridViewTextBoxColumn"
        Me.GruppeDataGridViewTextBoxColumn.Width = 121
        '
        'SummeAusgangDataGridViewTextBoxColumn
        '
        Me.SummeAusgangDataGridViewTextBoxColumn.DataPropertyName = "SummeAusgang"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "C2"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.SummeAusgangDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle1
        Me.SummeAusgangDataGridViewTextBoxColumn.HeaderText = "Summe Ausgang"
        Me.SummeAusgangDataGridViewTextBoxColumn.Name = "SummeAusgangDataGridViewTextBoxColumn"
        '
        'SummeEingangDataGridViewTextBoxColumn
        '
        Me.SummeEingangDataGridViewTextBoxColumn.DataPropertyName = "SummeEingang"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "C2"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.SummeEingangDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle2
        Me.SummeEingangDataGridViewTextBoxColumn.HeaderText = "Summe Eingang"
        Me.SummeEingangDataGridViewTextBoxColumn.Name = "SummeEingangDataGridViewTextBoxColumn"
        '
        'InBuchhaltungDataGridViewTextBoxColumn
        '
        Me.InBuchhaltungDataGridViewTextBoxColumn.DataPropertyName = "InBuchhaltung"
        Me.InBuchhaltungDataGridViewTextBoxColumn.HeaderText = "In Buchhaltung"
        Me.InBuchhaltungDataGridViewTextBoxColumn.Name = "InBuchhaltungDataGridViewTextBoxColumn"
        '
        'EinkommenRelevantDataGridViewTextBoxColumn
        '
        Me.EinkommenRelevantDataGridViewTextBoxColumn.DataPropertyName = "EinkommenRelevant"
        Me.EinkommenRelevantDataGridViewTextBoxColumn.HeaderText = "Einkommensteuer relevant"
        Me.EinkommenRelevantDataGridViewTextBoxColumn.Name = "EinkommenRelevantDataGridViewTextBoxColumn"
        '
        'UstRelevantDataGridViewTextBoxColumn
        '
        Me.UstRelevantDataGridViewTextBoxColumn.DataPropertyName = "UstRelevant"
        Me.UstRelevantDataGridViewTextBoxColumn.HeaderText = "USt  relevant"
        Me.UstRelevantDataGridViewTextBoxColumn.Name = "UstRelevantDataGridViewTextBoxColumn"
        '
        'ucKassabuchGruppiert
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Controls.Add(Me.DataGridView1)
        Me.Name = "ucKassabuchGruppiert"
        Me.Size = New System.Drawing.Size(991, 311)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BuchauszahlungenbetrieblichjahrBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsKassa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents BuchauszahlungenbetrieblichjahrBindingSource As BindingSource
    Friend WithEvents DsKassa As dsKassa
    Friend WithEvents BuchauszahlungenbetrieblichjahrTableAdapter As dsKassaTableAdapters.buchauszahlungenbetrieblichjahrTableAdapter
    Friend WithEvents TextBoxSummeAusgang As TextBox
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents TextBoxSummeEingang As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents TextBoxSumme As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents FlowLayoutPanel1 As FlowLayoutPanel
    Friend WithEvents JahrDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents FinanzOnlineBereichDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents FinanzOnlineNrDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents GruppeDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents SummeAusgangDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents SummeEingangDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents InBuchhaltungDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents EinkommenRelevantDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents UstRelevantDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
End Class
