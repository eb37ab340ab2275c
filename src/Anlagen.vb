Imports IntraSell_DLL

Public Class Anlagen
    Private Sub Anlagen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Both adapters must point at the current company database before any Fill; otherwise
            ' they query the connection stored in the dataset.
            Buchanlagen_abschreibungTableAdapter.Connection.ConnectionString = IntraSell_DLL.FunctionsDB.CurrentDB.ConnectionString
            BuchanlagenTableAdapter.Connection.ConnectionString = IntraSell_DLL.FunctionsDB.CurrentDB.ConnectionString
            Me.BuchanlagenTableAdapter.Fill(DsAnlagen.buchanlagen)
            Me.Buchanlagen_abschreibungTableAdapter.Fill(DsAnlagen.buchanlagen_abschreibung)
            Me.ds = DsAnlagen
            ParentBindingNavigator.BindingSource = DsAnlagenBindingSource
        Catch ex As Exception
            HandleAppError(ex, Nothing, False)
        End Try
    End Sub
    Friend Sub GrartikelBindingNavigatorSaveItem_Click(sender As Object, e As EventArgs) Handles MyBase.Save
        Try
            Me.DsAnlagenBindingSource.EndEdit()
            ' UpdateAll saves both tables in one pass: inserts first, then updates, then deletes.
            Me.TableAdapterManager.UpdateAll(Me.DsAnlagen)


        Catch ex As Exception
            HandleAppError(ex, Nothing, False)
        End Try
    End Sub
    Private Sub Form_Verlassen() Handles MyBase.Verlassen
        Me.Close()
    End Sub
End Class
