' Stand-in for IntraSell_Net_Base, the maker's form library, which cannot be had here.
' Only the members that the program calls, written from their callers.
Namespace IntraSell_Net_Base
    ''' <summary>Base of the program's forms: a navigator with a Save button at the top and a close button.</summary>
    Public Class AbstractForm
        Inherits Form

        Public Event Save(sender As Object, e As EventArgs)
        Public Event Verlassen(sender As Object, e As EventArgs)

        Public WithEvents ParentBindingNavigator As New BindingNavigator(True)
        Public WithEvents ButtonSchliessen As New Button With {.Text = "Schließen", .Anchor = AnchorStyles.Bottom Or AnchorStyles.Right}
        Private WithEvents SaveItem As New ToolStripButton("Speichern")

        Public Property ds As DataSet

        Public Sub New()
            ParentBindingNavigator.Items.Add(SaveItem)
            Controls.Add(ButtonSchliessen)
            Controls.Add(ParentBindingNavigator)
        End Sub

        ''' <summary>
        ''' Keeps the close button inside the window, at the bottom right, whatever place the designer
        ''' gave it. The form's grids are unbound while its Load handlers fill their data and bound
        ''' again afterwards: Mono's DataGridView loses rows that arrive one by one in a bound, empty grid.
        ''' </summary>
        Protected Overrides Sub OnLoad(e As EventArgs)
            ButtonSchliessen.Location = New Point(Math.Min(ButtonSchliessen.Left, ClientSize.Width - ButtonSchliessen.Width - 8),
                                                  Math.Min(ButtonSchliessen.Top, ClientSize.Height - ButtonSchliessen.Height - 8))
            Dim grids = Controls.OfType(Of DataGridView)().Where(Function(g) g.DataSource IsNot Nothing).ToList()
            Dim sources = grids.Select(Function(g) g.DataSource).ToList()
            grids.ForEach(Sub(g) g.DataSource = Nothing)
            MyBase.OnLoad(e)
            For i = 0 To grids.Count - 1
                grids(i).DataSource = sources(i)
            Next
        End Sub

        Private Sub SaveItem_Click(sender As Object, e As EventArgs) Handles SaveItem.Click
            Validate()
            RaiseEvent Save(sender, e)
        End Sub

        Private Sub ButtonSchliessen_Click(sender As Object, e As EventArgs) Handles ButtonSchliessen.Click
            RaiseEvent Verlassen(sender, e)
        End Sub
    End Class

    Public Module ModuleStyle
        ''' <summary>One look for every form: alternating row colours in its grids.</summary>
        Public Sub StyleForm(form As Control)
            For Each c As Control In form.Controls
                If TypeOf c Is DataGridView Then DirectCast(c, DataGridView).AlternatingRowsDefaultCellStyle.BackColor = Color.OldLace
                StyleForm(c)
            Next
        End Sub
    End Module

    Public Module ModuleCommons
        ''' <summary>Fills a ComboBox or ListBox from the query on CurrentDB, with nothing chosen.</summary>
        Public Sub FillComboBox(list As ListControl, sql As String, displayMember As String, valueMember As String)
            Dim table As New DataTable
            Using da As New MySqlDataAdapter(sql, CurrentDB)
                da.Fill(table)
            End Using
            list.DisplayMember = displayMember
            list.ValueMember = valueMember
            list.DataSource = table
            list.SelectedIndex = -1
        End Sub
    End Module

    ''' <summary>A small message window.</summary>
    Public Class Achtung
        Inherits Form

        Private ReadOnly LabelText As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter}

        Public Sub New()
            ClientSize = New Size(420, 160)
            StartPosition = FormStartPosition.CenterScreen
            Controls.Add(LabelText)
        End Sub

        Public Sub ShowMessage(title As String, text As String, image As Image)
            Me.Text = title
            LabelText.Text = text
            LabelText.Image = image
        End Sub
    End Class

    Public Enum IntraSellCommands
        ShowVorgang
    End Enum

    Public Class IntraSellVorgangCommand
        Public command As IntraSellCommands
        Public Typ As String
        Public Nummer As Long
    End Class

    Public Module ModuleGlobal
        ''' <summary>
        ''' In the users' setup the host program opens the document. The host is not here, so this
        ''' shows the document read from buchvorgang in an Achtung window, or says it was not found.
        ''' </summary>
        Public Sub RequestCommandDirekt(cmd As IntraSellVorgangCommand)
            Dim qry As New MySqlCommand("select v.Nummer, a.Firma, v.SummeBrutto, v.Bezahlt from buchvorgang v
                                         left join ofAdressen a on a.IDNR = v.KundNr where v.Typ=@Typ and v.Nummer=@Nummer")
            qry.Parameters.AddWithValue("Typ", cmd.Typ)
            qry.Parameters.AddWithValue("Nummer", cmd.Nummer)
            Dim text As String = $"{cmd.Typ} {cmd.Nummer} wurde nicht gefunden."
            Using r = Prepare(qry).ExecuteReader()
                If r.Read() Then
                    text = $"{cmd.Typ} {r("Nummer")}{vbCrLf}Kunde: {r("Firma")}{vbCrLf}Summe brutto: {r("SummeBrutto"):N2}{vbCrLf}Bezahlt: {If(CBool(r("Bezahlt")), "ja", "nein")}"
                End If
            End Using
            Dim m As New Achtung()
            m.ShowMessage(cmd.command.ToString(), text, Nothing)
            m.Show()
        End Sub
    End Module
End Namespace
