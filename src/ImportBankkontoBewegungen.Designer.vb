<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ImportBankkontoBewegungen
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ImportBankkontoBewegungen))
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewButtonColumnImportiere = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.IBANDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BuchungsdatumDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BuchungstextDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BetragDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ImportInBuchhaltungDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.MitMwStDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ImportInGruppeDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDNRDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RechnungsNummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MWST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ImportiertDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.UmsaetzegirokontoBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DsBankkontoUmsaetze = New IntraSell_Buchhaltung.dsBankkontoUmsaetze()
        Me.BtnImportiereCSVDatei = New System.Windows.Forms.Button()
        Me.LabelStatus = New System.Windows.Forms.Label()
        Me.DtpDatumAb = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Umsaetze_girokontoTableAdapter = New IntraSell_Buchhaltung.dsBankkontoUmsaetzeTableAdapters.umsaetze_girokontoTableAdapter()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBoxFilter = New System.Windows.Forms.TextBox()
        Me.BtnImportiereCSVDateiEasyBank = New System.Windows.Forms.Button()
        Me.BtnImportiereCSVDateiVisa = New System.Windows.Forms.Button()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UmsaetzegirokontoBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsBankkontoUmsaetze, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewButtonColumnImportiere, Me.IBANDataGridViewTextBoxColumn, Me.BuchungsdatumDataGridViewTextBoxColumn, Me.BuchungstextDataGridViewTextBoxColumn, Me.BetragDataGridViewTextBoxColumn, Me.ImportInBuchhaltungDataGridViewTextBoxColumn, Me.MitMwStDataGridViewTextBoxColumn, Me.ImportInGruppeDataGridViewTextBoxColumn, Me.IDNRDataGridViewTextBoxColumn, Me.RechnungsNummer, Me.MWST, Me.ImportiertDataGridViewTextBoxColumn})
        Me.DataGridView1.DataSource = Me.UmsaetzegirokontoBindingSource
        Me.DataGridView1.Location = New System.Drawing.Point(17, 75)
        Me.DataGridView1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(1231, 847)
        Me.DataGridView1.TabIndex = 0
        '
        'DataGridViewButtonColumnImportiere
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.DataGridViewButtonColumnImportiere.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewButtonColumnImportiere.FillWeight = 50.0!
        Me.DataGridViewButtonColumnImportiere.Frozen = True
        Me.DataGridViewButtonColumnImportiere.HeaderText = "Importiere"
        Me.DataGridViewButtonColumnImportiere.Name = "DataGridViewButtonColumnImportiere"
        Me.DataGridViewButtonColumnImportiere.Text = "Importiere"
        Me.DataGridViewButtonColumnImportiere.ToolTipText = "Importiere die Bankbewegung"
        Me.DataGridViewButtonColumnImportiere.UseColumnTextForButtonValue = True
        Me.DataGridViewButtonColumnImportiere.Width = 75
        '
        'IBANDataGridViewTextBoxColumn
        '
        Me.IBANDataGridViewTextBoxColumn.DataPropertyName = "IBAN"
        Me.IBANDataGridViewTextBoxColumn.Frozen = True
        Me.IBANDataGridViewTextBoxColumn.HeaderText = "IBAN"
        Me.IBANDataGridViewTextBoxColumn.Name = "IBANDataGridViewTextBoxColumn"
        '
        'BuchungsdatumDataGridViewTextBoxColumn
        '
        Me.BuchungsdatumDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.BuchungsdatumDataGridViewTextBoxColumn.DataPropertyName = "Buchungsdatum"
        Me.BuchungsdatumDataGridViewTextBoxColumn.Frozen = True
        Me.BuchungsdatumDataGridViewTextBoxColumn.HeaderText = "Buchungsdatum"
        Me.BuchungsdatumDataGridViewTextBoxColumn.Name = "BuchungsdatumDataGridViewTextBoxColumn"
        Me.BuchungsdatumDataGridViewTextBoxColumn.Width = 135
        '
        'BuchungstextDataGridViewTextBoxColumn
        '
        Me.BuchungstextDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.BuchungstextDataGridViewTextBoxColumn.DataPropertyName = "Buchungstext"
        Me.BuchungstextDataGridViewTextBoxColumn.FillWeight = 300.0!
        Me.BuchungstextDataGridViewTextBoxColumn.HeaderText = "Buchungstext"
        Me.BuchungstextDataGridViewTextBoxColumn.Name = "BuchungstextDataGridViewTextBoxColumn"
        '
        'BetragDataGridViewTextBoxColumn
        '
        Me.BetragDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.BetragDataGridViewTextBoxColumn.DataPropertyName = "Betrag"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "N2"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.BetragDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle2
        Me.BetragDataGridViewTextBoxColumn.HeaderText = "Betrag"
        Me.BetragDataGridViewTextBoxColumn.Name = "BetragDataGridViewTextBoxColumn"
        Me.BetragDataGridViewTextBoxColumn.Width = 75
        '
        'ImportInBuchhaltungDataGridViewTextBoxColumn
        '
        Me.ImportInBuchhaltungDataGridViewTextBoxColumn.DataPropertyName = "ImportInBuchhaltung"
        Me.ImportInBuchhaltungDataGridViewTextBoxColumn.HeaderText = "Import In Buchhaltung"
        Me.ImportInBuchhaltungDataGridViewTextBoxColumn.Name = "ImportInBuchhaltungDataGridViewTextBoxColumn"
        Me.ImportInBuchhaltungDataGridViewTextBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ImportInBuchhaltungDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'MitMwStDataGridViewTextBoxColumn
        '
        Me.MitMwStDataGridViewTextBoxColumn.DataPropertyName = "MitMwSt"
        Me.MitMwStDataGridViewTextBoxColumn.HeaderText = "MitMwSt"
        Me.MitMwStDataGridViewTextBoxColumn.Name = "MitMwStDataGridViewTextBoxColumn"
        Me.MitMwStDataGridViewTextBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.MitMwStDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'ImportInGruppeDataGridViewTextBoxColumn
        '
        Me.ImportInGruppeDataGridViewTextBoxColumn.DataPropertyName = "ImportInGruppe"
        Me.ImportInGruppeDataGridViewTextBoxColumn.HeaderText = "Import In Gruppe"
        Me.ImportInGruppeDataGridViewTextBoxColumn.Name = "ImportInGruppeDataGridViewTextBoxColumn"
        '
        'IDNRDataGridViewTextBoxColumn
        '
        Me.IDNRDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.IDNRDataGridViewTextBoxColumn.DataPropertyName = "IDNR"
        Me.IDNRDataGridViewTextBoxColumn.HeaderText = "IDNR"
        Me.IDNRDataGridViewTextBoxColumn.Name = "IDNRDataGridViewTextBoxColumn"
        Me.IDNRDataGridViewTextBoxColumn.Width = 66
        '
        'RechnungsNummer
        '
        Me.RechnungsNummer.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.RechnungsNummer.DataPropertyName = "RechnungsNummer"
        Me.RechnungsNummer.HeaderText = "RechNr"
        Me.RechnungsNummer.Name = "RechnungsNummer"
        Me.RechnungsNummer.Width = 81
        '
        'MWST
        '
        Me.MWST.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.MWST.DataPropertyName = "MWST"
        Me.MWST.HeaderText = "MWST"
        Me.MWST.Name = "MWST"
        Me.MWST.Width = 75
        '
        'ImportiertDataGridViewTextBoxColumn
        '
        Me.ImportiertDataGridViewTextBoxColumn.DataPropertyName = "Importiert"
        Me.ImportiertDataGridViewTextBoxColumn.HeaderText = "Importiert"
        Me.ImportiertDataGridViewTextBoxColumn.Name = "ImportiertDataGridViewTextBoxColumn"
        Me.ImportiertDataGridViewTextBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ImportiertDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'UmsaetzegirokontoBindingSource
        '
        Me.UmsaetzegirokontoBindingSource.DataMember = "umsaetze-girokonto"
        Me.UmsaetzegirokontoBindingSource.DataSource = Me.DsBankkontoUmsaetze
        '
        'DsBankkontoUmsaetze
        '
        Me.DsBankkontoUmsaetze.DataSetName = "dsBankkontoUmsaetze"
        Me.DsBankkontoUmsaetze.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'BtnImportiereCSVDatei
        '
        Me.BtnImportiereCSVDatei.Location = New System.Drawing.Point(295, 4)
        Me.BtnImportiereCSVDatei.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.BtnImportiereCSVDatei.Name = "BtnImportiereCSVDatei"
        Me.BtnImportiereCSVDatei.Size = New System.Drawing.Size(187, 34)
        Me.BtnImportiereCSVDatei.TabIndex = 1
        Me.BtnImportiereCSVDatei.Text = "Import CSV (Hello Bank)"
        Me.BtnImportiereCSVDatei.UseVisualStyleBackColor = True
        '
        'LabelStatus
        '
        Me.LabelStatus.AutoSize = True
        Me.LabelStatus.Location = New System.Drawing.Point(4, 0)
        Me.LabelStatus.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelStatus.Name = "LabelStatus"
        Me.LabelStatus.Size = New System.Drawing.Size(283, 17)
        Me.LabelStatus.TabIndex = 2
        Me.LabelStatus.Text = "Wähle die Online Banking CSV Export Datei"
        '
        'DtpDatumAb
        '
        Me.DtpDatumAb.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpDatumAb.Location = New System.Drawing.Point(112, 14)
        Me.DtpDatumAb.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.DtpDatumAb.Name = "DtpDatumAb"
        Me.DtpDatumAb.Size = New System.Drawing.Size(131, 23)
        Me.DtpDatumAb.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(17, 22)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 17)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Datum ab:"
        '
        'Umsaetze_girokontoTableAdapter
        '
        Me.Umsaetze_girokontoTableAdapter.ClearBeforeFill = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(17, 47)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 17)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Textsuche:"
        '
        'TextBoxFilter
        '
        Me.TextBoxFilter.Location = New System.Drawing.Point(111, 44)
        Me.TextBoxFilter.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBoxFilter.Name = "TextBoxFilter"
        Me.TextBoxFilter.Size = New System.Drawing.Size(132, 23)
        Me.TextBoxFilter.TabIndex = 6
        '
        'BtnImportiereCSVDateiEasyBank
        '
        Me.BtnImportiereCSVDateiEasyBank.Location = New System.Drawing.Point(685, 4)
        Me.BtnImportiereCSVDateiEasyBank.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.BtnImportiereCSVDateiEasyBank.Name = "BtnImportiereCSVDateiEasyBank"
        Me.BtnImportiereCSVDateiEasyBank.Size = New System.Drawing.Size(187, 34)
        Me.BtnImportiereCSVDateiEasyBank.TabIndex = 7
        Me.BtnImportiereCSVDateiEasyBank.Text = "Import CSV (Easy Bank)"
        Me.BtnImportiereCSVDateiEasyBank.UseVisualStyleBackColor = True
        '
        'BtnImportiereCSVDateiVisa
        '
        Me.BtnImportiereCSVDateiVisa.Location = New System.Drawing.Point(490, 4)
        Me.BtnImportiereCSVDateiVisa.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.BtnImportiereCSVDateiVisa.Name = "BtnImportiereCSVDateiVisa"
        Me.BtnImportiereCSVDateiVisa.Size = New System.Drawing.Size(187, 34)
        Me.BtnImportiereCSVDateiVisa.TabIndex = 8
        Me.BtnImportiereCSVDateiVisa.Text = "Import CSV (VISA LifePay)"
        Me.BtnImportiereCSVDateiVisa.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel1.Controls.Add(Me.LabelStatus)
        Me.FlowLayoutPanel1.Controls.Add(Me.BtnImportiereCSVDatei)
        Me.FlowLayoutPanel1.Controls.Add(Me.BtnImportiereCSVDateiVisa)
        Me.FlowLayoutPanel1.Controls.Add(Me.BtnImportiereCSVDateiEasyBank)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(338, 14)
        Me.FlowLayoutPanel1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(910, 41)
        Me.FlowLayoutPanel1.TabIndex = 9
        '
        'ImportBankkontoBewegungen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.BurlyWood
        Me.ClientSize = New System.Drawing.Size(1264, 937)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Controls.Add(Me.TextBoxFilter)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DtpDatumAb)
        Me.Controls.Add(Me.DataGridView1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "ImportBankkontoBewegungen"
        Me.Text = "Import Bankkonto Bewegungen"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UmsaetzegirokontoBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsBankkontoUmsaetze, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents DsBankkontoUmsaetze As IntraSell_Buchhaltung.dsBankkontoUmsaetze
    Friend WithEvents UmsaetzegirokontoBindingSource As BindingSource
    Friend WithEvents Umsaetze_girokontoTableAdapter As IntraSell_Buchhaltung.dsBankkontoUmsaetzeTableAdapters.umsaetze_girokontoTableAdapter
    Friend WithEvents BtnImportiereCSVDatei As Button
    Friend WithEvents LabelStatus As Label
    Friend WithEvents DtpDatumAb As DateTimePicker
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents TextBoxFilter As TextBox
    Friend WithEvents BtnImportiereCSVDateiEasyBank As Button
    Friend WithEvents BtnImportiereCSVDateiVisa As Button
    Friend WithEvents DataGridViewButtonColumnImportiere As DataGridViewButtonColumn
    Friend WithEvents IBANDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents BuchungsdatumDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents BuchungstextDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents BetragDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents ImportInBuchhaltungDataGridViewTextBoxColumn As DataGridViewCheckBoxColumn
    Friend WithEvents MitMwStDataGridViewTextBoxColumn As DataGridViewCheckBoxColumn
    Friend WithEvents ImportInGruppeDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents IDNRDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents RechnungsNummer As DataGridViewTextBoxColumn
    Friend WithEvents MWST As DataGridViewTextBoxColumn
    Friend WithEvents ImportiertDataGridViewTextBoxColumn As DataGridViewCheckBoxColumn
    Friend WithEvents FlowLayoutPanel1 As FlowLayoutPanel
End Class
