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

    ''' <summary>Lets the forms handle their pending events.</summary>
    Public Shared Sub Pump()
        For i = 1 To 20
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Next
    End Sub
End Class
