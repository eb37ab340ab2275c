' Stand-in for IntraSell_DLL, the maker's data library, which cannot be had here.
' Only the members that the program calls, written from their callers.
Namespace IntraSell_DLL
    Public Module FunctionsDB
        ''' <summary>The program's one shared connection; Main.InitConn gives it its connection string.</summary>
        Public CurrentDB As New MySqlConnection

        ''' <summary>Runs the command on CurrentDB (unless it has a connection of its own), opening it when closed.</summary>
        Friend Function Prepare(cmd As MySqlCommand) As MySqlCommand
            If cmd.Connection Is Nothing Then cmd.Connection = CurrentDB
            If cmd.Connection.State <> ConnectionState.Open Then cmd.Connection.Open()
            Return cmd
        End Function

        Public Function RunSQL(cmd As MySqlCommand) As Integer
            Return Prepare(cmd).ExecuteNonQuery()
        End Function

        Public Function RunSQL(sql As String) As Integer
            Return RunSQL(New MySqlCommand(sql))
        End Function
    End Module

    Public Module FunctionsVars
        ''' <summary>First column of the first row: Nothing when there is no row, DBNull for NULL.</summary>
        Public Function FirstRow(sql As String) As Object
            Return Prepare(New MySqlCommand(sql)).ExecuteScalar()
        End Function

        Public Function IsNull(value As Object) As Boolean
            Return value Is Nothing OrElse IsDBNull(value)
        End Function

        ''' <summary>The folder of the running program.</summary>
        Public Function GetAppPath(exeName As String) As String
            Return AppDomain.CurrentDomain.BaseDirectory
        End Function
    End Module

    Public Module ModuleMessages
        ''' <summary>Writes the error to standard error and, unless silent, shows it in a message box.</summary>
        Public Sub HandleAppError(ex As Exception, Optional info As Object = Nothing, Optional silent As Boolean = False)
            Dim text As String = ex.Message & If(info Is Nothing, "", vbCrLf & info.ToString())
            Console.Error.WriteLine(ex.ToString())
            If Not silent Then MessageBox.Show(text, "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Sub
    End Module

    Public Class ClassSettings
        ''' <summary>The appSettings value of that key in the program's .config file.</summary>
        Public Function Read(key As String) As String
            Return Configuration.ConfigurationManager.AppSettings(key)
        End Function
    End Class

    Public Class ClassDBUpgrade
        ''' <summary>Runs every statement of the file on CurrentDB; database "" keeps the current one.</summary>
        Public Sub ProcessSQLFile(fileName As String, database As String)
            If CurrentDB.State <> ConnectionState.Open Then CurrentDB.Open()
            If database <> "" Then CurrentDB.ChangeDatabase(database)
            Dim script As New MySqlScript(CurrentDB, File.ReadAllText(fileName))
            script.Execute()
        End Sub
    End Class
End Namespace
