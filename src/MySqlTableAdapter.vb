''' <summary>
''' What the typed DataSets' table adapters share: their own connection, which callers point at
''' the current database, Fill from their query, and Update through a command builder.
''' </summary>
Public MustInherit Class MySqlTableAdapter
    Inherits System.ComponentModel.Component

    Private ReadOnly SelectSql As String
    Public Property Connection As New MySqlConnection
    Public Property ClearBeforeFill As Boolean = True

    ''' <summary>Adds the table's auto-increment key: new rows count down from -1 until Update reads the id that the database gave them.</summary>
    Friend Shared Sub AddAutoIncrementKey(table As DataTable, name As String)
        Dim key As DataColumn = table.Columns.Add(name, GetType(Integer))
        key.AutoIncrement = True
        key.AutoIncrementSeed = -1
        key.AutoIncrementStep = -1
        table.PrimaryKey = {key}
    End Sub

    Protected Sub New(selectSql As String)
        Me.SelectSql = selectSql
    End Sub

    Public Function Fill(table As DataTable) As Integer
        Return Fill(table, New MySqlParameter() {})
    End Function

    Protected Function Fill(table As DataTable, parameters As MySqlParameter()) As Integer
        If ClearBeforeFill Then table.Clear()
        Using da As New MySqlDataAdapter(SelectSql, Connection)
            da.SelectCommand.Parameters.AddRange(parameters)
            Return da.Fill(table)
        End Using
    End Function

    ''' <summary>Writes the added, edited and deleted rows among these; rows are matched on the primary key, and an added row takes the id that the database gave it.</summary>
    Public Function Update(rows As DataRow()) As Integer
        Using da As New MySqlDataAdapter(SelectSql, Connection), cb As New MySqlCommandBuilder(da)
            cb.ConflictOption = ConflictOption.OverwriteChanges
            AddHandler da.RowUpdated, Sub(sender, e)
                                          Dim key = e.Row.Table.PrimaryKey(0)
                                          If e.StatementType = StatementType.Insert AndAlso e.Status = UpdateStatus.Continue AndAlso key.AutoIncrement Then e.Row(key) = e.Command.LastInsertedId
                                      End Sub
            Return da.Update(rows)
        End Using
    End Function
End Class
