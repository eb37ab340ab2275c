<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cbJahr = New System.Windows.Forms.ComboBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.UcKassabuchGruppiert1 = New IntraSell_Buchhaltung.ucKassabuchGruppiert()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.BuchhaltungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnlagenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KontobewegungenCSVToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AuswertungenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MWSTAuswertungFürFONToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnlagenAFAToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KontenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ManuelleBuchungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.cbMonat = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonSchliessen
        '
        Me.ButtonSchliessen.Location = New System.Drawing.Point(1067, 760)
        Me.ButtonSchliessen.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonSchliessen.Size = New System.Drawing.Size(85, 79)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 49)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(107, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Laufendes Jahr"
        '
        'cbJahr
        '
        Me.cbJahr.FormattingEnabled = True
        Me.cbJahr.Location = New System.Drawing.Point(129, 47)
        Me.cbJahr.Margin = New System.Windows.Forms.Padding(4)
        Me.cbJahr.Name = "cbJahr"
        Me.cbJahr.Size = New System.Drawing.Size(137, 24)
        Me.cbJahr.TabIndex = 1
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Location = New System.Drawing.Point(16, 87)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1232, 659)
        Me.TabControl1.TabIndex = 2
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.UcKassabuchGruppiert1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Size = New System.Drawing.Size(1224, 630)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Umsatz"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'UcKassabuchGruppiert1
        '
        Me.UcKassabuchGruppiert1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.UcKassabuchGruppiert1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UcKassabuchGruppiert1.Location = New System.Drawing.Point(4, 4)
        Me.UcKassabuchGruppiert1.Margin = New System.Windows.Forms.Padding(4)
        Me.UcKassabuchGruppiert1.Name = "UcKassabuchGruppiert1"
        Me.UcKassabuchGruppiert1.Size = New System.Drawing.Size(1213, 617)
        Me.UcKassabuchGruppiert1.TabIndex = 0
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BuchhaltungToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 39)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(8, 2, 0, 2)
        Me.MenuStrip1.Size = New System.Drawing.Size(1264, 29)
        Me.MenuStrip1.TabIndex = 3
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'BuchhaltungToolStripMenuItem
        '
        Me.BuchhaltungToolStripMenuItem.BackColor = System.Drawing.Color.Bisque
        Me.BuchhaltungToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AnlagenToolStripMenuItem, Me.ImportToolStripMenuItem, Me.AuswertungenToolStripMenuItem, Me.KontenToolStripMenuItem, Me.ManuelleBuchungToolStripMenuItem})
        Me.BuchhaltungToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BuchhaltungToolStripMenuItem.ForeColor = System.Drawing.Color.MidnightBlue
        Me.BuchhaltungToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.BuchhaltungToolStripMenuItem.MergeIndex = 1
        Me.BuchhaltungToolStripMenuItem.Name = "BuchhaltungToolStripMenuItem"
        Me.BuchhaltungToolStripMenuItem.Size = New System.Drawing.Size(109, 25)
        Me.BuchhaltungToolStripMenuItem.Text = "Buchhaltung"
        '
        'AnlagenToolStripMenuItem
        '
        Me.AnlagenToolStripMenuItem.ForeColor = System.Drawing.Color.MidnightBlue
        Me.AnlagenToolStripMenuItem.Name = "AnlagenToolStripMenuItem"
        Me.AnlagenToolStripMenuItem.Size = New System.Drawing.Size(209, 26)
        Me.AnlagenToolStripMenuItem.Text = "Anlagen"
        '
        'ImportToolStripMenuItem
        '
        Me.ImportToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KontobewegungenCSVToolStripMenuItem})
        Me.ImportToolStripMenuItem.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ImportToolStripMenuItem.Name = "ImportToolStripMenuItem"
        Me.ImportToolStripMenuItem.Size = New System.Drawing.Size(209, 26)
        Me.ImportToolStripMenuItem.Text = "Import"
        '
        'KontobewegungenCSVToolStripMenuItem
        '
        Me.KontobewegungenCSVToolStripMenuItem.Name = "KontobewegungenCSVToolStripMenuItem"
        Me.KontobewegungenCSVToolStripMenuItem.Size = New System.Drawing.Size(244, 26)
        Me.KontobewegungenCSVToolStripMenuItem.Text = "Kontobewegungen CSV"
        '
        'AuswertungenToolStripMenuItem
        '
        Me.AuswertungenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MWSTAuswertungFürFONToolStripMenuItem, Me.AnlagenAFAToolStripMenuItem})
        Me.AuswertungenToolStripMenuItem.ForeColor = System.Drawing.Color.MidnightBlue
        Me.AuswertungenToolStripMenuItem.Name = "AuswertungenToolStripMenuItem"
        Me.AuswertungenToolStripMenuItem.Size = New System.Drawing.Size(209, 26)
        Me.AuswertungenToolStripMenuItem.Text = "Auswertungen"
        '
        'MWSTAuswertungFürFONToolStripMenuItem
        '
        Me.MWSTAuswertungFürFONToolStripMenuItem.Name = "MWSTAuswertungFürFONToolStripMenuItem"
        Me.MWSTAuswertungFürFONToolStripMenuItem.Size = New System.Drawing.Size(274, 26)
        Me.MWSTAuswertungFürFONToolStripMenuItem.Text = "MWST Auswertung für FON"
        '
        'AnlagenAFAToolStripMenuItem
        '
        Me.AnlagenAFAToolStripMenuItem.Name = "AnlagenAFAToolStripMenuItem"
        Me.AnlagenAFAToolStripMenuItem.Size = New System.Drawing.Size(274, 26)
        Me.AnlagenAFAToolStripMenuItem.Text = "Anlagen AFA"
        '
        'KontenToolStripMenuItem
        '
        Me.KontenToolStripMenuItem.ForeColor = System.Drawing.Color.MidnightBlue
        Me.KontenToolStripMenuItem.Name = "KontenToolStripMenuItem"
        Me.KontenToolStripMenuItem.Size = New System.Drawing.Size(209, 26)
        Me.KontenToolStripMenuItem.Text = "Konten"
        '
        'ManuelleBuchungToolStripMenuItem
        '
        Me.ManuelleBuchungToolStripMenuItem.Name = "ManuelleBuchungToolStripMenuItem"
        Me.ManuelleBuchungToolStripMenuItem.Size = New System.Drawing.Size(209, 26)
        Me.ManuelleBuchungToolStripMenuItem.Text = "Manuelle Buchung"
        '
        'cbMonat
        '
        Me.cbMonat.Enabled = False
        Me.cbMonat.FormattingEnabled = True
        Me.cbMonat.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.cbMonat.Location = New System.Drawing.Point(335, 46)
        Me.cbMonat.Margin = New System.Windows.Forms.Padding(4)
        Me.cbMonat.Name = "cbMonat"
        Me.cbMonat.Size = New System.Drawing.Size(137, 24)
        Me.cbMonat.TabIndex = 96
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(277, 48)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 17)
        Me.Label2.TabIndex = 95
        Me.Label2.Text = "Monat"
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.BurlyWood
        Me.ClientSize = New System.Drawing.Size(1264, 761)
        Me.Controls.Add(Me.cbMonat)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.cbJahr)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(43, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Main"
        Me.Text = "Buchhaltung Dashboard, Vers. 2024.07"
        Me.Controls.SetChildIndex(Me.MenuStrip1, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.cbJahr, 0)
        Me.Controls.SetChildIndex(Me.TabControl1, 0)
        Me.Controls.SetChildIndex(Me.ButtonSchliessen, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.cbMonat, 0)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents cbJahr As ComboBox
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents UcKassabuchGruppiert1 As ucKassabuchGruppiert
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents AuswertungenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MWSTAuswertungFürFONToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ImportToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents KontobewegungenCSVToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AnlagenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AnlagenAFAToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BuchhaltungToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents KontenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ManuelleBuchungToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents cbMonat As ComboBox
    Friend WithEvents Label2 As Label
End Class
