''' <summary>
''' Loads the yearly business cash-book rows from the current database and filters the bound view by
''' year and, optionally, month. It then totals incoming and outgoing amounts across the grid rows
''' into three text boxes, so LadeDaten must run before BerechneSummen.
''' </summary>
Public Class ucKassabuchGruppiert
    Public Sub LadeDaten(Jahr As Integer, Optional Monat As String = Nothing)
        Try
            Dim filter As String = "Jahr=" & Jahr
            If Monat IsNot Nothing Then
                ' Monat is inserted unquoted, so it must be numeric text: "3" with 2023 yields
                ' "Jahr=2023 and Monat=3".
                filter = filter & " and Monat=" & Monat
            End If

            BuchauszahlungenbetrieblichjahrTableAdapter.Connection.ConnectionString = IntraSell_DLL.FunctionsDB.CurrentDB.ConnectionString

            BuchauszahlungenbetrieblichjahrTableAdapter.Fill(DsKassa.buchauszahlungenbetrieblichjahr)
            ' Fill takes no year argument, so the year and month limits come only from this
            ' binding filter.
            BuchauszahlungenbetrieblichjahrBindingSource.Filter = filter

            BerechneSummen()

        Catch ex As Exception
            IntraSell_DLL.ModuleMessages.HandleAppError(ex, Nothing, False)
        End Try
    End Sub

    Private Sub BerechneSummen()
        Try
            Dim ESumme As Decimal
            Dim ASumme As Decimal
            For Each objrow As Object In DataGridView1.Rows
                ' Rows without a bound item add nothing.
                If objrow.DataboundItem IsNot Nothing Then
                    Dim r As dsKassa.buchauszahlungenbetrieblichjahrRow = objrow.DataboundItem.Row
                    If r IsNot Nothing Then
                        ESumme = ESumme + r.SummeEingang
                        ASumme = ASumme + r.SummeAusgang
                    End If
                End If
            Next
            TextBoxSummeEingang.Text = ESumme
            TextBoxSummeAusgang.Text = ASumme
            ' The balance is incoming minus outgoing: 500 in and 200 out shows 300.
            TextBoxSumme.Text = ESumme - ASumme
        Catch ex As Exception
            IntraSell_DLL.ModuleMessages.HandleAppError(ex, Nothing, True)
        End Try
    End Sub
End Class
