<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Anlagen
    Inherits IntraSell_Net_Base.AbstractForm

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
        Me.dgvAnlagen = New System.Windows.Forms.DataGridView()
        Me.BuchanlagenBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DsAnlagenBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DsAnlagen = New IntraSell_Buchhaltung.dsAnlagen()
        Me.BuchanlagenTableAdapter = New IntraSell_Buchhaltung.dsAnlagenTableAdapters.buchanlagenTableAdapter()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.IDDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AnlagenNrDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.JahrDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SummeDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FKbuchanlagenbuchanlagenabschreibungBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.BuchanlagenabschreibungBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Buchanlagen_abschreibungTableAdapter = New IntraSell_Buchhaltung.dsAnlagenTableAdapters.buchanlagen_abschreibungTableAdapter()
        Me.TableAdapterManager = New IntraSell_Buchhaltung.dsAnlagenTableAdapters.TableAdapterManager()
        Me.AnlagenNrDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BezeichnungDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GekauftAmDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VerkauftAmDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PreisDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.WertDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AbschreibungDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.InBuchhaltungDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AbschreibungsmethodeDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dgvAnlagen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BuchanlagenBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsAnlagenBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsAnlagen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FKbuchanlagenbuchanlagenabschreibungBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BuchanlagenabschreibungBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonSchliessen
        '
        Me.ButtonSchliessen.Location = New System.Drawing.Point(1188, 1018)
        Me.ButtonSchliessen.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ButtonSchliessen.Size = New System.Drawing.Size(85, 79)
        '
        'dgvAnlagen
        '
        Me.dgvAnlagen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvAnlagen.AllowUserToAddRows = False
        Me.dgvAnlagen.AutoGenerateColumns = False
        Me.dgvAnlagen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAnlagen.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.AnlagenNrDataGridViewTextBoxColumn, Me.BezeichnungDataGridViewTextBoxColumn, Me.GekauftAmDataGridViewTextBoxColumn, Me.VerkauftAmDataGridViewTextBoxColumn, Me.PreisDataGridViewTextBoxColumn, Me.WertDataGridViewTextBoxColumn, Me.AbschreibungDataGridViewTextBoxColumn, Me.InBuchhaltungDataGridViewTextBoxColumn, Me.AbschreibungsmethodeDataGridViewTextBoxColumn})
        Me.dgvAnlagen.DataSource = Me.BuchanlagenBindingSource
        Me.dgvAnlagen.Location = New System.Drawing.Point(16, 52)
        Me.dgvAnlagen.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dgvAnlagen.Name = "dgvAnlagen"
        Me.dgvAnlagen.Size = New System.Drawing.Size(976, 378)
        Me.dgvAnlagen.TabIndex = 0
        '
        'BuchanlagenBindingSource
        '
        Me.BuchanlagenBindingSource.DataSource = Me.DsAnlagenBindingSource
        Me.BuchanlagenBindingSource.DataMember = "buchanlagen"
        '
        'DsAnlagenBindingSource
        '
        Me.DsAnlagenBindingSource.DataSource = Me.DsAnlagen
        Me.DsAnlagenBindingSource.Position = 0
        '
        'DsAnlagen
        '
        Me.DsAnlagen.DataSetName = "dsAnlagen"
        Me.DsAnlagen.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'BuchanlagenTableAdapter
        '
        Me.BuchanlagenTableAdapter.ClearBeforeFill = True
        '
        'DataGridView2
        '
        Me.DataGridView2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AutoGenerateColumns = False
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IDDataGridViewTextBoxColumn, Me.AnlagenNrDataGridViewTextBoxColumn1, Me.JahrDataGridViewTextBoxColumn, Me.SummeDataGridViewTextBoxColumn})
        Me.DataGridView2.DataSource = Me.FKbuchanlagenbuchanlagenabschreibungBindingSource
        Me.DataGridView2.Location = New System.Drawing.Point(16, 437)
        Me.DataGridView2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.Size = New System.Drawing.Size(976, 309)
        Me.DataGridView2.TabIndex = 1
        '
        'IDDataGridViewTextBoxColumn
        '
        Me.IDDataGridViewTextBoxColumn.DataPropertyName = "ID"
        Me.IDDataGridViewTextBoxColumn.HeaderText = "ID"
        Me.IDDataGridViewTextBoxColumn.Name = "IDDataGridViewTextBoxColumn"
        '
        'AnlagenNrDataGridViewTextBoxColumn1
        '
        Me.AnlagenNrDataGridViewTextBoxColumn1.DataPropertyName = "AnlagenNr"
        Me.AnlagenNrDataGridViewTextBoxColumn1.HeaderText = "AnlagenNr"
        Me.AnlagenNrDataGridViewTextBoxColumn1.Name = "AnlagenNrDataGridViewTextBoxColumn1"
        '
        'JahrDataGridViewTextBoxColumn
        '
        Me.JahrDataGridViewTextBoxColumn.DataPropertyName = "Jahr"
        Me.JahrDataGridViewTextBoxColumn.HeaderText = "Jahr"
        Me.JahrDataGridViewTextBoxColumn.Name = "JahrDataGridViewTextBoxColumn"
        '
        'SummeDataGridViewTextBoxColumn
        '
        Me.SummeDataGridViewTextBoxColumn.DataPropertyName = "Summe"
        Me.SummeDataGridViewTextBoxColumn.HeaderText = "Summe"
        Me.SummeDataGridViewTextBoxColumn.Name = "SummeDataGridViewTextBoxColumn"
        '
        'FKbuchanlagenbuchanlagenabschreibungBindingSource
        '
        Me.FKbuchanlagenbuchanlagenabschreibungBindingSource.DataSource = Me.BuchanlagenBindingSource
        Me.FKbuchanlagenbuchanlagenabschreibungBindingSource.DataMember = "FK_buchanlagen_buchanlagen_abschreibung"
        '
        'BuchanlagenabschreibungBindingSource
        '
        Me.BuchanlagenabschreibungBindingSource.DataMember = "buchanlagen_abschreibung"
        Me.BuchanlagenabschreibungBindingSource.DataSource = Me.DsAnlagenBindingSource
        '
        'Buchanlagen_abschreibungTableAdapter
        '
        Me.Buchanlagen_abschreibungTableAdapter.ClearBeforeFill = True
        '
        'TableAdapterManager
        '
        Me.TableAdapterManager.BackupDataSetBeforeUpdate = False
        Me.TableAdapterManager.buchanlagen_abschreibungTableAdapter = Me.Buchanlagen_abschreibungTableAdapter
        Me.TableAdapterManager.buchanlagenTableAdapter = Me.BuchanlagenTableAdapter
        Me.TableAdapterManager.UpdateOrder = IntraSell_Buchhaltung.dsAnlagenTableAdapters.TableAdapterManager.UpdateOrderOption.InsertUpdateDelete
        '
        'AnlagenNrDataGridViewTextBoxColumn
        '
        Me.AnlagenNrDataGridViewTextBoxColumn.DataPropertyName = "AnlagenNr"
        Me.AnlagenNrDataGridViewTextBoxColumn.HeaderText = "AnlagenNr"
        Me.AnlagenNrDataGridViewTextBoxColumn.Name = "AnlagenNrDataGridViewTextBoxColumn"
        '
        'BezeichnungDataGridViewTextBoxColumn
        '
        Me.BezeichnungDataGridViewTextBoxColumn.DataPropertyName = "Bezeichnung"
        Me.BezeichnungDataGridViewTextBoxColumn.HeaderText = "Bezeichnung"
        Me.BezeichnungDataGridViewTextBoxColumn.Name = "BezeichnungDataGridViewTextBoxColumn"
        '
        'GekauftAmDataGridViewTextBoxColumn
        '
        Me.GekauftAmDataGridViewTextBoxColumn.DataPropertyName = "GekauftAm"
        Me.GekauftAmDataGridViewTextBoxColumn.HeaderText = "GekauftAm"
        Me.GekauftAmDataGridViewTextBoxColumn.Name = "GekauftAmDataGridViewTextBoxColumn"
        '
        'VerkauftAmDataGridViewTextBoxColumn
        '
        Me.VerkauftAmDataGridViewTextBoxColumn.DataPropertyName = "VerkauftAm"
        Me.VerkauftAmDataGridViewTextBoxColumn.HeaderText = "VerkauftAm"
        Me.VerkauftAmDataGridViewTextBoxColumn.Name = "VerkauftAmDataGridViewTextBoxColumn"
        '
        'PreisDataGridViewTextBoxColumn
        '
        Me.PreisDataGridViewTextBoxColumn.DataPropertyName = "Preis"
        Me.PreisDataGridViewTextBoxColumn.HeaderText = "Preis"
        Me.PreisDataGridViewTextBoxColumn.Name = "PreisDataGridViewTextBoxColumn"
        '
        'WertDataGridViewTextBoxColumn
        '
        Me.WertDataGridViewTextBoxColumn.DataPropertyName = "Wert"
        Me.WertDataGridViewTextBoxColumn.HeaderText = "Wert"
        Me.WertDataGridViewTextBoxColumn.Name = "WertDataGridViewTextBoxColumn"
        '
        'AbschreibungDataGridViewTextBoxColumn
        '
        Me.AbschreibungDataGridViewTextBoxColumn.DataPropertyName = "Abschreibung"
        Me.AbschreibungDataGridViewTextBoxColumn.HeaderText = "Abschreibung"
        Me.AbschreibungDataGridViewTextBoxColumn.Name = "AbschreibungDataGridViewTextBoxColumn"
        '
        'InBuchhaltungDataGridViewTextBoxColumn
        '
        Me.InBuchhaltungDataGridViewTextBoxColumn.DataPropertyName = "InBuchhaltung"
        Me.InBuchhaltungDataGridViewTextBoxColumn.HeaderText = "In Buchhaltung"
        Me.InBuchhaltungDataGridViewTextBoxColumn.Name = "InBuchhaltungDataGridViewTextBoxColumn"
        Me.InBuchhaltungDataGridViewTextBoxColumn.Visible = False
        '
        'AbschreibungsmethodeDataGridViewTextBoxColumn
        '
        Me.AbschreibungsmethodeDataGridViewTextBoxColumn.DataPropertyName = "Abschreibungsmethode"
        Me.AbschreibungsmethodeDataGridViewTextBoxColumn.HeaderText = "Abschreibungsmethode"
        Me.AbschreibungsmethodeDataGridViewTextBoxColumn.Name = "AbschreibungsmethodeDataGridViewTextBoxColumn"
        '
        'Anlagen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AntiqueWhite
        Me.ClientSize = New System.Drawing.Size(1008, 761)
        Me.Controls.Add(Me.DataGridView2)
        Me.Controls.Add(Me.dgvAnlagen)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "Anlagen"
        Me.Text = "Anlagen"
        Me.Controls.SetChildIndex(Me.dgvAnlagen, 0)
        Me.Controls.SetChildIndex(Me.DataGridView2, 0)
        Me.Controls.SetChildIndex(Me.ButtonSchliessen, 0)
        CType(Me.dgvAnlagen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BuchanlagenBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsAnlagenBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsAnlagen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FKbuchanlagenbuchanlagenabschreibungBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BuchanlagenabschreibungBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents dgvAnlagen As DataGridView
    Friend WithEvents DsAnlagenBindingSource As BindingSource
    Friend WithEvents DsAnlagen As dsAnlagen
    Friend WithEvents BuchanlagenBindingSource As BindingSource
    Friend WithEvents BuchanlagenTableAdapter As dsAnlagenTableAdapters.buchanlagenTableAdapter
    Friend WithEvents DataGridView2 As DataGridView
    Friend WithEvents BuchanlagenabschreibungBindingSource As BindingSource
    Friend WithEvents Buchanlagen_abschreibungTableAdapter As dsAnlagenTableAdapters.buchanlagen_abschreibungTableAdapter
    Friend WithEvents IDDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents AnlagenNrDataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents JahrDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents SummeDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents FKbuchanlagenbuchanlagenabschreibungBindingSource As BindingSource
    Friend WithEvents TableAdapterManager As dsAnlagenTableAdapters.TableAdapterManager
    Friend WithEvents AnlagenNrDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents BezeichnungDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents GekauftAmDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents VerkauftAmDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents PreisDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents WertDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents AbschreibungDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents InBuchhaltungDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents AbschreibungsmethodeDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
End Class
