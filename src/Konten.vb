Imports System.IO
Imports IntraSell_DLL
Imports IntraSell_Net_Base

Public Class Konten
    Private Sub Konten_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            ' Must run before LadeDaten, which fills through this connection.
            BuchgruppenTableAdapter.Connection.ConnectionString = CurrentDB.ConnectionString

            ds = DsBuchGruppen
            AddHandler ParentBindingNavigator.AddNewItem.Click, Sub() GoToNewRow(DataGridView1)

            LadeDaten()

            StyleForm(Me)

        Catch ex As Exception
            HandleAppError(ex)
        End Try
    End Sub

    Private Sub LadeDaten()

        ParentBindingNavigator.BindingSource = BuchgruppenBindingSource

        Me.BuchgruppenTableAdapter.Fill(Me.DsBuchGruppen.buchgruppen)
    End Sub

    Friend Sub Form_Save(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Save
        Try
            ' Commits the cell still being edited into its DataSet row (Mono's Validate does not); without
            ' this, Update would miss the last change.
            EndGridEdits(DataGridView1)
            Me.BuchgruppenTableAdapter.Update(Me.DsBuchGruppen)
        Catch ex As Exception
            HandleAppError(ex)
        End Try
    End Sub

    ' Before the navigator acts, the cell being typed is committed, and its row unless it is to be deleted
    ' (Mono's grid would write the cell into the row after it).
    Private Sub Navigator_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ParentBindingNavigator.ItemClicked
        If e.ClickedItem Is ParentBindingNavigator.DeleteItem Then DataGridView1.EndEdit() Else EndGridEdits(DataGridView1)
    End Sub

    Private Sub BuchgruppenBindingSource_ListChanged(sender As Object, e As System.ComponentModel.ListChangedEventArgs) Handles BuchgruppenBindingSource.ListChanged
        SetGridRight(DataGridView1, e)
    End Sub

    Private Sub Form_Verlassen() Handles Me.Verlassen
        Close()
    End Sub

    Private Sub ButtonImport_Click(sender As Object, e As EventArgs) Handles ButtonImport.Click
        Try
            Dim startupPath = GetAppPath("IntraSell_Buchhaltung.exe")
            Dim sqlFullPath As String = Path.Combine(startupPath, "sql\2023_buchGruppen_Kontenplan.sql")
            Dim cu As New ClassDBUpgrade
            cu.ProcessSQLFile(sqlFullPath, "")

            ' Reload so imported groups appear; ClearBeforeFill is True, so the table is emptied
            ' first and rows are not doubled.
            LadeDaten()
        Catch ex As Exception
            HandleAppError(ex)
        End Try
    End Sub
End Class
