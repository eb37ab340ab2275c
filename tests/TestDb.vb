<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>The tests' own database: emptied before each test, rows inserted with parameters.</summary>
Public Class TestDb
    Public Sub New()
        Dim program As New IntraSell_Buchhaltung.Main
        program.InitConn()
        program.Dispose()
        For Each table In {"buchkassabuch", "`umsaetze-girokonto`", "buchanlagen_abschreibung", "buchanlagen", "buchgruppen", "buchvorgang", "ofAdressen"}
            Exec("delete from " & table)
        Next
    End Sub

    ''' <summary>Runs the statement with @p0, @p1, ... bound to the values, on its own connection.</summary>
    Public Shared Function Exec(sql As String, ParamArray values() As Object) As Object
        Using con As New MySqlConnection(IntraSell_DLL.FunctionsDB.CurrentDB.ConnectionString), cmd As New MySqlCommand(sql, con)
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("p" & i, values(i))
            Next
            con.Open()
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ''' <summary>The rows of the query, read on a connection of the test's own.</summary>
    Public Shared Function Query(sql As String) As DataTable
        Dim table As New DataTable
        Using da As New MySqlDataAdapter(sql, IntraSell_DLL.FunctionsDB.CurrentDB.ConnectionString)
            da.Fill(table)
        End Using
        Return table
    End Function

    ''' <summary>Closes each modal window (message box, dialog) that opens while the action runs; hands each to onDialog first; returns their titles.</summary>
    Public Shared Function CloseDialogs(action As Action, Optional onDialog As Action(Of Form) = Nothing) As List(Of String)
        Dim titles As New List(Of String)
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick, Sub()
                                       For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToList()
                                           titles.Add(f.Text)
                                           onDialog?.Invoke(f)
                                           f.Close()
                                       Next
                                   End Sub
            timer.Start()
            action()
        End Using
        Return titles
    End Function

    ''' <summary>Presses the Speichern button of the form's navigator; returns the titles of the windows that it opened.</summary>
    Public Shared Function PressSave(form As IntraSell_Net_Base.AbstractForm) As List(Of String)
        Return CloseDialogs(Sub() form.ParentBindingNavigator.Items.Cast(Of ToolStripItem).Single(Function(i) i.Text = "Speichern").PerformClick())
    End Function

    ''' <summary>Lets the forms handle their pending events.</summary>
    Public Shared Sub Pump()
        For i = 1 To 20
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Next
    End Sub
End Class
