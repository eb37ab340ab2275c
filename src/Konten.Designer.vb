<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Konten
    Inherits IntraSell_Net_Base.AbstractForm

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.IDDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GruppeNameDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FinanzOnlineBereichDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FinanzOnlineNrDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FinanzOnlineNrUstDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FinanzOnlineNotizDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UstRelevantDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EinkommenRelevantDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PrivatanteilDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BuchgruppenBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DsBuchGruppen = New IntraSell_Buchhaltung.dsBuchGruppen()
        Me.BuchgruppenTableAdapter = New IntraSell_Buchhaltung.dsBuchGruppenTableAdapters.buchgruppenTableAdapter()
        Me.ButtonImport = New System.Windows.Forms.Button()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BuchgruppenBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsBuchGruppen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonSchliessen
        '
        Me.ButtonSchliessen.Location = New System.Drawing.Point(1188, 1018)
        Me.ButtonSchliessen.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ButtonSchliessen.Size = New System.Drawing.Size(85, 79)
        '
        'DataGridView1
        '
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AutoGenerateColumns = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IDDataGridViewTextBoxColumn, Me.GruppeNameDataGridViewTextBoxColumn, Me.FinanzOnlineBereichDataGridViewTextBoxColumn, Me.FinanzOnlineNrDataGridViewTextBoxColumn, Me.FinanzOnlineNrUstDataGridViewTextBoxColumn, Me.FinanzOnlineNotizDataGridViewTextBoxColumn, Me.UstRelevantDataGridViewTextBoxColumn, Me.EinkommenRelevantDataGridViewTextBoxColumn, Me.PrivatanteilDataGridViewTextBoxColumn})
        Me.DataGridView1.DataSource = Me.BuchgruppenBindingSource
        Me.DataGridView1.Location = New System.Drawing.Point(16, 52)
        Me.DataGridView1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(976, 694)
        Me.DataGridView1.TabIndex = 0
        '
        'IDDataGridViewTextBoxColumn
        '
        Me.IDDataGridViewTextBoxColumn.DataPropertyName = "ID"
        Me.IDDataGridViewTextBoxColumn.HeaderText = "ID"
        Me.IDDataGridViewTextBoxColumn.Name = "IDDataGridViewTextBoxColumn"
        Me.IDDataGridViewTextBoxColumn.Width = 50
        '
        'GruppeNameDataGridViewTextBoxColumn
        '
        Me.GruppeNameDataGridViewTextBoxColumn.DataPropertyName = "GruppeName"
        Me.GruppeNameDataGridViewTextBoxColumn.FillWeight = 200.0!
        Me.GruppeNameDataGridViewTextBoxColumn.HeaderText = "GruppeName"
        Me.GruppeNameDataGridViewTextBoxColumn.Name = "GruppeNameDataGridViewTextBoxColumn"
        Me.GruppeNameDataGridViewTextBoxColumn.Width = 200
        '
        'FinanzOnlineBereichDataGridViewTextBoxColumn
        '
        Me.FinanzOnlineBereichDataGridViewTextBoxColumn.DataPropertyName = "FinanzOnlineBereich"
        Me.FinanzOnlineBereichDataGridViewTextBoxColumn.HeaderText = "Finanz Online Bereich"
        Me.FinanzOnlineBereichDataGridViewTextBoxColumn.Name = "FinanzOnlineBereichDataGridViewTextBoxColumn"
        '
        'FinanzOnlineNrDataGridViewTextBoxColumn
        '
        Me.FinanzOnlineNrDataGridViewTextBoxColumn.DataPropertyName = "FinanzOnlineNr"
        Me.FinanzOnlineNrDataGridViewTextBoxColumn.HeaderText = "Finanz Online Nr"
        Me.FinanzOnlineNrDataGridViewTextBoxColumn.Name = "FinanzOnlineNrDataGridViewTextBoxColumn"
        '
        'FinanzOnlineNrUstDataGridViewTextBoxColumn
        '
        Me.FinanzOnlineNrUstDataGridViewTextBoxColumn.DataPropertyName = "FinanzOnlineNrUst"
        Me.FinanzOnlineNrUstDataGridViewTextBoxColumn.HeaderText = "Finanz Online Nr Ust"
        Me.FinanzOnlineNrUstDataGridViewTextBoxColumn.Name = "FinanzOnlineNrUstDataGridViewTextBoxColumn"
        '
        'FinanzOnlineNotizDataGridViewTextBoxColumn
        '
        Me.FinanzOnlineNotizDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.FinanzOnlineNotizDataGridViewTextBoxColumn.DataPropertyName = "FinanzOnlineNotiz"
        Me.FinanzOnlineNotizDataGridViewTextBoxColumn.HeaderText = "Finanz Online Notiz"
        Me.FinanzOnlineNotizDataGridViewTextBoxColumn.Name = "FinanzOnlineNotizDataGridViewTextBoxColumn"
        '
        'UstRelevantDataGridViewTextBoxColumn
        '
        Me.UstRelevantDataGridViewTextBoxColumn.DataPropertyName = "UstRelevant"
        Me.UstRelevantDataGridViewTextBoxColumn.HeaderText = "Ust Relevant"
        Me.UstRelevantDataGridViewTextBoxColumn.Name = "UstRelevantDataGridViewTextBoxColumn"
        '
        'EinkommenRelevantDataGridViewTextBoxColumn
        '
        Me.EinkommenRelevantDataGridViewTextBoxColumn.DataPropertyName = "EinkommenRelevant"
        Me.EinkommenRelevantDataGridViewTextBoxColumn.HeaderText = "Einkommen Relevant"
        Me.EinkommenRelevantDataGridViewTextBoxColumn.Name = "EinkommenRelevantDataGridViewTextBoxColumn"
        '
        'PrivatanteilDataGridViewTextBoxColumn
        '
        Me.PrivatanteilDataGridViewTextBoxColumn.DataPropertyName = "Privatanteil"
        Me.PrivatanteilDataGridViewTextBoxColumn.HeaderText = "Privatanteil"
        Me.PrivatanteilDataGridViewTextBoxColumn.Name = "PrivatanteilDataGridViewTextBoxColumn"
        '
        'BuchgruppenBindingSource
        '
        Me.BuchgruppenBindingSource.DataMember = "buchgruppen"
        Me.BuchgruppenBindingSource.DataSource = Me.DsBuchGruppen
        '
        'DsBuchGruppen
        '
        Me.DsBuchGruppen.DataSetName = "dsBuchGruppen"
        Me.DsBuchGruppen.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'BuchgruppenTableAdapter
        '
        Me.BuchgruppenTableAdapter.ClearBeforeFill = True
        '
        'ButtonImport
        '
        Me.ButtonImport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonImport.Location = New System.Drawing.Point(880, 0)
        Me.ButtonImport.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ButtonImport.Name = "ButtonImport"
        Me.ButtonImport.Size = New System.Drawing.Size(112, 44)
        Me.ButtonImport.TabIndex = 95
        Me.ButtonImport.Text = "Kontenplan Importieren"
        Me.ButtonImport.UseVisualStyleBackColor = True
        '
        'Konten
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.BurlyWood
        Me.ClientSize = New System.Drawing.Size(1008, 761)
        Me.Controls.Add(Me.ButtonImport)
        Me.Controls.Add(Me.DataGridView1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "Konten"
        Me.Text = "Konten"
        Me.Controls.SetChildIndex(Me.DataGridView1, 0)
        Me.Controls.SetChildIndex(Me.ButtonSchliessen, 0)
        Me.Controls.SetChildIndex(Me.ButtonImport, 0)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BuchgruppenBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsBuchGruppen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents DsBuchGruppen As dsBuchGruppen
    Friend WithEvents BuchgruppenBindingSource As BindingSource
    Friend WithEvents BuchgruppenTableAdapter As dsBuchGruppenTableAdapters.buchgruppenTableAdapter
    Friend WithEvents ButtonImport As Button
    Friend WithEvents IDDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents GruppeNameDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents FinanzOnlineBereichDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents FinanzOnlineNrDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents FinanzOnlineNrUstDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents FinanzOnlineNotizDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents UstRelevantDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents EinkommenRelevantDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents PrivatanteilDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
End Class
