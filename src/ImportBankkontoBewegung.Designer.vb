Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ImportBankkontoBewegung
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ImportBankkontoBewegung))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBoxGruppe = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ComboBoxKunde = New System.Windows.Forms.ComboBox()
        Me.ButtonKassenbuchung = New System.Windows.Forms.Button()
        Me.ComboBoxRechnung = New System.Windows.Forms.ListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CheckBoxMitMWST = New System.Windows.Forms.CheckBox()
        Me.TextBoxBetrag = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBoxMWST = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnZeigeRechnung = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBoxFile = New System.Windows.Forms.TextBox()
        Me.ButtonSelectFile = New System.Windows.Forms.Button()
        Me.ButtonAddGruppe = New System.Windows.Forms.Button()
        Me.DateTimePickerDatum = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBoxIBAN = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextBoxBuchungstext = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(20, 11)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(213, 24)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Ein/Ausgaben-Buchung"
        '
        'ComboBoxGruppe
        '
        Me.ComboBoxGruppe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBoxGruppe.FormattingEnabled = True
        Me.ComboBoxGruppe.Location = New System.Drawing.Point(115, 97)
        Me.ComboBoxGruppe.Margin = New System.Windows.Forms.Padding(0)
        Me.ComboBoxGruppe.Name = "ComboBoxGruppe"
        Me.ComboBoxGruppe.Size = New System.Drawing.Size(412, 24)
        Me.ComboBoxGruppe.TabIndex = 70
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(21, 134)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(49, 16)
        Me.Label7.TabIndex = 71
        Me.Label7.Text = "Kunde:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(21, 98)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 16)
        Me.Label8.TabIndex = 72
        Me.Label8.Text = "Gruppe:"
        '
        'ComboBoxKunde
        '
        Me.ComboBoxKunde.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBoxKunde.FormattingEnabled = True
        Me.ComboBoxKunde.Location = New System.Drawing.Point(115, 134)
        Me.ComboBoxKunde.Margin = New System.Windows.Forms.Padding(0)
        Me.ComboBoxKunde.Name = "ComboBoxKunde"
        Me.ComboBoxKunde.Size = New System.Drawing.Size(412, 24)
        Me.ComboBoxKunde.TabIndex = 73
        Me.ToolTip1.SetToolTip(Me.ComboBoxKunde, "An welchm Kunden soll der Betrag zugeordnet werden?")
        '
        'ButtonKassenbuchung
        '
        Me.ButtonKassenbuchung.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonKassenbuchung.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonKassenbuchung.Location = New System.Drawing.Point(424, 580)
        Me.ButtonKassenbuchung.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonKassenbuchung.Name = "ButtonKassenbuchung"
        Me.ButtonKassenbuchung.Size = New System.Drawing.Size(147, 79)
        Me.ButtonKassenbuchung.TabIndex = 74
        Me.ButtonKassenbuchung.Text = "Erstelle Kassenbuchung"
        Me.ButtonKassenbuchung.UseVisualStyleBackColor = True
        '
        'ComboBoxRechnung
        '
        Me.ComboBoxRechnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBoxRechnung.FormattingEnabled = True
        Me.ComboBoxRechnung.ItemHeight = 16
        Me.ComboBoxRechnung.Location = New System.Drawing.Point(115, 171)
        Me.ComboBoxRechnung.Margin = New System.Windows.Forms.Padding(0)
        Me.ComboBoxRechnung.Name = "ComboBoxRechnung"
        Me.ComboBoxRechnung.Size = New System.Drawing.Size(452, 180)
        Me.ComboBoxRechnung.TabIndex = 76
        Me.ToolTip1.SetToolTip(Me.ComboBoxRechnung, "An welche Ausgangsrechnung soll der Betrag zugeordnet werden?")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(21, 171)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 16)
        Me.Label2.TabIndex = 75
        Me.Label2.Text = "Rechnung:"
        '
        'CheckBoxMitMWST
        '
        Me.CheckBoxMitMWST.AutoSize = True
        Me.CheckBoxMitMWST.Location = New System.Drawing.Point(115, 410)
        Me.CheckBoxMitMWST.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBoxMitMWST.Name = "CheckBoxMitMWST"
        Me.CheckBoxMitMWST.Size = New System.Drawing.Size(105, 21)
        Me.CheckBoxMitMWST.TabIndex = 77
        Me.CheckBoxMitMWST.Text = "Split MWST*"
        Me.CheckBoxMitMWST.UseVisualStyleBackColor = True
        '
        'TextBoxBetrag
        '
        Me.TextBoxBetrag.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxBetrag.Location = New System.Drawing.Point(115, 58)
        Me.TextBoxBetrag.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxBetrag.Name = "TextBoxBetrag"
        Me.TextBoxBetrag.Size = New System.Drawing.Size(218, 23)
        Me.TextBoxBetrag.TabIndex = 78
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(20, 58)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 16)
        Me.Label3.TabIndex = 79
        Me.Label3.Text = "Betrag:"
        '
        'TextBoxMWST
        '
        Me.TextBoxMWST.Location = New System.Drawing.Point(115, 439)
        Me.TextBoxMWST.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxMWST.Name = "TextBoxMWST"
        Me.TextBoxMWST.Size = New System.Drawing.Size(67, 23)
        Me.TextBoxMWST.TabIndex = 80
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(21, 439)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 16)
        Me.Label4.TabIndex = 81
        Me.Label4.Text = "MwSt %:"
        '
        'btnZeigeRechnung
        '
        Me.btnZeigeRechnung.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnZeigeRechnung.Location = New System.Drawing.Point(421, 356)
        Me.btnZeigeRechnung.Margin = New System.Windows.Forms.Padding(4)
        Me.btnZeigeRechnung.Name = "btnZeigeRechnung"
        Me.btnZeigeRechnung.Size = New System.Drawing.Size(147, 44)
        Me.btnZeigeRechnung.TabIndex = 82
        Me.btnZeigeRechnung.Text = "Zeige Rechnung"
        Me.btnZeigeRechnung.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(20, 471)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(47, 16)
        Me.Label5.TabIndex = 84
        Me.Label5.Text = "Beleg:"
        '
        'TextBoxFile
        '
        Me.TextBoxFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxFile.Location = New System.Drawing.Point(115, 471)
        Me.TextBoxFile.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxFile.Name = "TextBoxFile"
        Me.TextBoxFile.Size = New System.Drawing.Size(297, 23)
        Me.TextBoxFile.TabIndex = 83
        '
        'ButtonSelectFile
        '
        Me.ButtonSelectFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonSelectFile.Location = New System.Drawing.Point(421, 460)
        Me.ButtonSelectFile.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonSelectFile.Name = "ButtonSelectFile"
        Me.ButtonSelectFile.Size = New System.Drawing.Size(147, 44)
        Me.ButtonSelectFile.TabIndex = 85
        Me.ButtonSelectFile.Text = "Date wählen"
        Me.ButtonSelectFile.UseVisualStyleBackColor = True
        '
        'ButtonAddGruppe
        '
        Me.ButtonAddGruppe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonAddGruppe.Location = New System.Drawing.Point(533, 97)
        Me.ButtonAddGruppe.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonAddGruppe.Name = "ButtonAddGruppe"
        Me.ButtonAddGruppe.Size = New System.Drawing.Size(35, 28)
        Me.ButtonAddGruppe.TabIndex = 86
        Me.ButtonAddGruppe.Text = "+"
        Me.ButtonAddGruppe.UseVisualStyleBackColor = True
        '
        'DateTimePickerDatum
        '
        Me.DateTimePickerDatum.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DateTimePickerDatum.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePickerDatum.Location = New System.Drawing.Point(115, 505)
        Me.DateTimePickerDatum.Margin = New System.Windows.Forms.Padding(4)
        Me.DateTimePickerDatum.Name = "DateTimePickerDatum"
        Me.DateTimePickerDatum.Size = New System.Drawing.Size(297, 23)
        Me.DateTimePickerDatum.TabIndex = 87
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(20, 510)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(50, 16)
        Me.Label6.TabIndex = 88
        Me.Label6.Text = "Datum:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(20, 537)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(70, 16)
        Me.Label9.TabIndex = 90
        Me.Label9.Text = "von Konto:"
        '
        'TextBoxIBAN
        '
        Me.TextBoxIBAN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxIBAN.Location = New System.Drawing.Point(115, 537)
        Me.TextBoxIBAN.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxIBAN.Name = "TextBoxIBAN"
        Me.TextBoxIBAN.Size = New System.Drawing.Size(297, 23)
        Me.TextBoxIBAN.TabIndex = 89
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(20, 569)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(37, 16)
        Me.Label10.TabIndex = 92
        Me.Label10.Text = "Text:"
        '
        'TextBoxBuchungstext
        '
        Me.TextBoxBuchungstext.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxBuchungstext.Location = New System.Drawing.Point(115, 569)
        Me.TextBoxBuchungstext.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxBuchungstext.Multiline = True
        Me.TextBoxBuchungstext.Name = "TextBoxBuchungstext"
        Me.TextBoxBuchungstext.Size = New System.Drawing.Size(297, 90)
        Me.TextBoxBuchungstext.TabIndex = 91
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.Red
        Me.Label11.Location = New System.Drawing.Point(341, 64)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(186, 17)
        Me.Label11.TabIndex = 93
        Me.Label11.Text = "Ausgaben mit ""-"" eintragen!!!"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(584, 25)
        Me.ToolStrip1.TabIndex = 94
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ImportBankkontoBewegung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.BurlyWood
        Me.ClientSize = New System.Drawing.Size(584, 672)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.TextBoxBuchungstext)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TextBoxIBAN)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.DateTimePickerDatum)
        Me.Controls.Add(Me.ButtonAddGruppe)
        Me.Controls.Add(Me.ButtonSelectFile)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TextBoxFile)
        Me.Controls.Add(Me.btnZeigeRechnung)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TextBoxMWST)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TextBoxBetrag)
        Me.Controls.Add(Me.CheckBoxMitMWST)
        Me.Controls.Add(Me.ComboBoxRechnung)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ButtonKassenbuchung)
        Me.Controls.Add(Me.ComboBoxKunde)
        Me.Controls.Add(Me.ComboBoxGruppe)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "ImportBankkontoBewegung"
        Me.Text = "Buchung / Bankkonto Bewegung"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents ButtonKassenbuchung As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Public WithEvents ComboBoxGruppe As ComboBox
    Public WithEvents ComboBoxKunde As ComboBox
    Public WithEvents ComboBoxRechnung As ListBox
    Public WithEvents CheckBoxMitMWST As CheckBox
    Public WithEvents TextBoxBetrag As TextBox
    Public WithEvents TextBoxMWST As TextBox
    Friend WithEvents btnZeigeRechnung As Button
    Friend WithEvents Label5 As Label
    Public WithEvents TextBoxFile As TextBox
    Friend WithEvents ButtonSelectFile As Button
    Friend WithEvents ButtonAddGruppe As Button
    Friend WithEvents DateTimePickerDatum As DateTimePicker
    Friend WithEvents Label6 As Label
    Friend WithEvents Label9 As Label
    Public WithEvents TextBoxIBAN As TextBox
    Friend WithEvents Label10 As Label
    Public WithEvents TextBoxBuchungstext As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents ToolStrip1 As ToolStrip
End Class
