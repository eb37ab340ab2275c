''' <summary>The fixed assets, their depreciation rows, and the depreciation report.</summary>
Partial Public Class dsAnlagen
    Inherits DataSet

    ''' <summary>
    ''' The schema is built by hand rather than read from the database. Assets are keyed on their
    ''' own string AnlagenNr. Depreciation rows get an integer ID that counts -1, -2, … for rows
    ''' added in memory, until Update writes back the id that the database gave them.
    ''' </summary>
    Public Sub New()
        DataSetName = "dsAnlagen"
        Dim anlagen As DataTable = Tables.Add("buchanlagen")
        anlagen.PrimaryKey = {anlagen.Columns.Add("AnlagenNr", GetType(String))}
        anlagen.Columns.Add("Bezeichnung", GetType(String))
        anlagen.Columns.Add("GekauftAm", GetType(Date))
        anlagen.Columns.Add("VerkauftAm", GetType(Date))
        anlagen.Columns.Add("Preis", GetType(Decimal))
        anlagen.Columns.Add("Wert", GetType(Decimal))
        anlagen.Columns.Add("Abschreibung", GetType(Decimal))
        ' An asset added without a value here holds False rather than DBNull.
        anlagen.Columns.Add("InBuchhaltung", GetType(Boolean)).DefaultValue = False
        anlagen.Columns.Add("Abschreibungsmethode", GetType(String))

        Dim abschreibung As DataTable = Tables.Add("buchanlagen_abschreibung")
        MySqlTableAdapter.AddAutoIncrementKey(abschreibung, "ID")
        abschreibung.Columns.Add("AnlagenNr", GetType(String))
        abschreibung.Columns.Add("Jahr", GetType(Integer))
        abschreibung.Columns.Add("Summe", GetType(Decimal))

        ' With its default constraints the relation cascades deletes and key changes from an asset
        ' to its depreciation rows. It also rejects a depreciation row whose AnlagenNr names no
        ' asset.
        Relations.Add("FK_buchanlagen_buchanlagen_abschreibung", anlagen.Columns("AnlagenNr"), abschreibung.Columns("AnlagenNr"))
        ' This table is created without columns: a data adapter's Fill adds them from the query's
        ' result, because its MissingSchemaAction defaults to Add.
        Tables.Add("buchAnlagenAuswertung")
    End Sub

    Public ReadOnly Property buchanlagen As DataTable
        Get
            Return Tables("buchanlagen")
        End Get
    End Property

    Public ReadOnly Property buchanlagen_abschreibung As DataTable
        Get
            Return Tables("buchanlagen_abschreibung")
        End Get
    End Property

    Public ReadOnly Property buchAnlagenAuswertung As DataTable
        Get
            Return Tables("buchAnlagenAuswertung")
        End Get
    End Property
End Class

Namespace dsAnlagenTableAdapters
    Public Class buchanlagenTableAdapter
        Inherits MySqlTableAdapter

        Public Sub New()
            ' The column list matches the table built above. The command builder derives its
            ' insert, update and delete statements from this query.
            MyBase.New("select AnlagenNr, Bezeichnung, GekauftAm, VerkauftAm, Preis, Wert, Abschreibung, InBuchhaltung, Abschreibungsmethode from buchanlagen")
        End Sub
    End Class

    Public Class buchanlagen_abschreibungTableAdapter
        Inherits MySqlTableAdapter

        Public Sub New()
            MyBase.New("select ID, AnlagenNr, Jahr, Summe from buchanlagen_abschreibung")
        End Sub
    End Class

    Public Class buchAnlagenAuswertungTableAdapter
        Inherits MySqlTableAdapter

        Public Sub New()
            MyBase.New("select * from buchAnlagenAuswertung")
        End Sub
    End Class

    ''' <summary>Writes assets and their depreciation rows in an order that keeps the rows' references valid.</summary>
    Public Class TableAdapterManager
        Inherits System.ComponentModel.Component

        ''' <summary>
        ''' UpdateAll reads neither this option nor the two properties below it.
        ''' </summary>
        Public Enum UpdateOrderOption
            InsertUpdateDelete
        End Enum

        Public Property BackupDataSetBeforeUpdate As Boolean
        Public Property UpdateOrder As UpdateOrderOption
        Public Property buchanlagenTableAdapter As buchanlagenTableAdapter
        Public Property buchanlagen_abschreibungTableAdapter As buchanlagen_abschreibungTableAdapter

        ''' <summary>Inserts, then edits (assets before their rows), then deletes (rows before their assets).</summary>
        Public Function UpdateAll(dataSet As dsAnlagen) As Integer
            Dim count As Integer = 0
            ' Each pass selects rows afresh by state. Added assets go in before the depreciation
            ' rows that point to them. For example: with A4 and its two rows added, one row
            ' edited, and A2 deleted with its two rows, the passes write 3, then 1, then 2, then
            ' 1, and UpdateAll returns 7.
            For Each state In {DataViewRowState.Added, DataViewRowState.ModifiedCurrent}
                count += buchanlagenTableAdapter.Update(dataSet.buchanlagen.Select("", "", state))
                count += buchanlagen_abschreibungTableAdapter.Update(dataSet.buchanlagen_abschreibung.Select("", "", state))
            Next
            ' Deleted rows are picked out with the Deleted state, since their current version can
            ' no longer be read. Children go first so that no depreciation row is left pointing at
            ' a removed asset.
            count += buchanlagen_abschreibungTableAdapter.Update(dataSet.buchanlagen_abschreibung.Select("", "", DataViewRowState.Deleted))
            count += buchanlagenTableAdapter.Update(dataSet.buchanlagen.Select("", "", DataViewRowState.Deleted))
            Return count
        End Function
    End Class
End Namespace
