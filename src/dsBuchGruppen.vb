''' <summary>The booking groups (chart of accounts).</summary>
Partial Public Class dsBuchGruppen
    Inherits DataSet

    ''' <summary>
    ''' ID counts down from -1 for new groups; Update writes the database's id into each one it
    ''' inserts.
    ''' </summary>
    Public Sub New()
        DataSetName = "dsBuchGruppen"
        Dim t As DataTable = Tables.Add("buchgruppen")
        MySqlTableAdapter.AddAutoIncrementKey(t, "ID")
        t.Columns.Add("GruppeName", GetType(String))
        t.Columns.Add("FinanzOnlineBereich", GetType(String))
        t.Columns.Add("FinanzOnlineNr", GetType(String))
        t.Columns.Add("FinanzOnlineNrUst", GetType(String))
        t.Columns.Add("FinanzOnlineNotiz", GetType(String))
        t.Columns.Add("UstRelevant", GetType(Boolean))
        t.Columns.Add("EinkommenRelevant", GetType(Boolean))
        t.Columns.Add("Privatanteil", GetType(Decimal))
    End Sub

    Public ReadOnly Property buchgruppen As DataTable
        Get
            Return Tables("buchgruppen")
        End Get
    End Property
End Class

Namespace dsBuchGruppenTableAdapters
    Public Class buchgruppenTableAdapter
        Inherits MySqlTableAdapter

        Public Sub New()
            MyBase.New("select ID, GruppeName, FinanzOnlineBereich, FinanzOnlineNr, FinanzOnlineNrUst, FinanzOnlineNotiz, UstRelevant, EinkommenRelevant, Privatanteil from buchgruppen")
        End Sub

        ''' <summary>Writes the inserts, edits and deletes of the table buchgruppen.</summary>
        Public Overloads Function Update(dataSet As dsBuchGruppen) As Integer
            ' The three states, combined with Or, select the added, edited and deleted rows in one
            ' array, so the base Update writes all three kinds in a single call. Unchanged rows
            ' are left out. The function returns the number of rows written.
            Return Update(dataSet.buchgruppen.Select("", "", DataViewRowState.Added Or DataViewRowState.ModifiedCurrent Or DataViewRowState.Deleted))
        End Function
    End Class
End Namespace
