''' <summary>The dashboard's figures: the cash book by year and group, and the VAT by month.</summary>
Partial Public Class dsKassa
    Inherits DataSet

    ''' <summary>
    ''' Only the cash-book table is typed. The VAT table is added by name without columns, so its
    ''' first Fill gives it columns from the query.
    ''' </summary>
    Public Sub New()
        DataSetName = "dsKassa"
        Tables.Add(New buchauszahlungenbetrieblichjahrDataTable)
        Tables.Add("buch_mwst_monatsweise")
    End Sub

    Public ReadOnly Property buchauszahlungenbetrieblichjahr As buchauszahlungenbetrieblichjahrDataTable
        Get
            ' The conversion to the typed table succeeds because the constructor added that
            ' subclass under this name.
            Return Tables("buchauszahlungenbetrieblichjahr")
        End Get
    End Property

    Public ReadOnly Property buch_mwst_monatsweise As DataTable
        Get
            Return Tables("buch_mwst_monatsweise")
        End Get
    End Property

    Public Class buchauszahlungenbetrieblichjahrDataTable
        Inherits DataTable

        ''' <summary>
        ''' Fill with select * matches the result's columns to these by name, and adds any column
        ''' not declared here.
        ''' </summary>
        Public Sub New()
            MyBase.New("buchauszahlungenbetrieblichjahr")
            Columns.Add("Jahr", GetType(Integer))
            Columns.Add("FinanzOnlineBereich", GetType(String))
            Columns.Add("FinanzOnlineNr", GetType(String))
            Columns.Add("Gruppe", GetType(String))
            Columns.Add("SummeAusgang", GetType(Decimal))
            Columns.Add("SummeEingang", GetType(Decimal))
            Columns.Add("InBuchhaltung", GetType(Boolean))
            Columns.Add("EinkommenRelevant", GetType(Boolean))
            Columns.Add("UstRelevant", GetType(Boolean))
        End Sub

        ''' <summary>
        ''' This and NewRowFromBuilder make every row of the table a
        ''' buchauszahlungenbetrieblichjahrRow, so casting a row to that class succeeds.
        ''' </summary>
        Protected Overrides Function GetRowType() As Type
            Return GetType(buchauszahlungenbetrieblichjahrRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(builder As DataRowBuilder) As DataRow
            Return New buchauszahlungenbetrieblichjahrRow(builder)
        End Function
    End Class

    Public Class buchauszahlungenbetrieblichjahrRow
        Inherits DataRow

        Friend Sub New(builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        ''' <summary>
        ''' Only the two sums have typed properties. Their getters throw when the column holds
        ''' DBNull.
        ''' </summary>
        Public Property SummeEingang As Decimal
            Get
                Return Me("SummeEingang")
            End Get
            Set(value As Decimal)
                Me("SummeEingang") = value
            End Set
        End Property

        Public Property SummeAusgang As Decimal
            Get
                Return Me("SummeAusgang")
            End Get
            Set(value As Decimal)
                Me("SummeAusgang") = value
            End Set
        End Property
    End Class
End Class

Namespace dsKassaTableAdapters
    Public Class buchauszahlungenbetrieblichjahrTableAdapter
        Inherits MySqlTableAdapter

        Public Sub New()
            ' With select *, the columns come from whatever the database returns under this name.
            ' The adapter is used here only through Fill.
            MyBase.New("select * from buchauszahlungenbetrieblichjahr")
        End Sub
    End Class

    Public Class buch_mwst_monatsweiseTableAdapter
        Inherits MySqlTableAdapter

        Public Sub New()
            ' Like the cash-book adapter, this one reads whatever columns the query returns, which
            ' Fill then adds to the untyped table.
            MyBase.New("select * from buch_mwst_monatsweise")
        End Sub
    End Class
End Namespace
