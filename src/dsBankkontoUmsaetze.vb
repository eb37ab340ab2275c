''' <summary>The bank movements imported from the banks' CSV files.</summary>
Partial Public Class dsBankkontoUmsaetze
    Inherits DataSet

    ''' <summary>
    ''' The typed table is added under the name "umsaetze-girokonto", which the property below uses
    ''' to look it up.
    ''' </summary>
    Public Sub New()
        DataSetName = "dsBankkontoUmsaetze"
        Tables.Add(New _umsaetze_girokontoDataTable)
    End Sub

    Public ReadOnly Property _umsaetze_girokonto As _umsaetze_girokontoDataTable
        Get
            ' The conversion to the typed table succeeds only because the constructor added that
            ' subclass under this name.
            Return Tables("umsaetze-girokonto")
        End Get
    End Property

    Public Class _umsaetze_girokontoDataTable
        Inherits DataTable

        ''' <summary>
        ''' Fill matches the query's columns to these by name.
        ''' </summary>
        Public Sub New()
            MyBase.New("umsaetze-girokonto")
            ' ID is a plain key filled from the database, not auto-increment. A row added in
            ' memory needs an ID before the table accepts it.
            PrimaryKey = {Columns.Add("ID", GetType(Integer))}
            Columns.Add("IBAN", GetType(String))
            Columns.Add("Buchungsdatum", GetType(Date))
            Columns.Add("Buchungstext", GetType(String))
            Columns.Add("Betrag", GetType(Decimal))
            ' BIT(1) flags, set through the rows' UInt64 properties; held as Boolean, the only value
            ' that Mono's grid shows as a checked box.
            Columns.Add("ImportInBuchhaltung", GetType(Boolean))
            ' Importiert has no typed property in the row class below; it is reached through the
            ' row's indexer.
            Columns.Add("Importiert", GetType(Boolean))
            Columns.Add("MitMwSt", GetType(Boolean))
            ' These integer columns can hold DBNull. Only RechnungsNummer and MWST get an IsNull
            ' check below.
            Columns.Add("ImportInGruppe", GetType(Integer))
            Columns.Add("IDNR", GetType(Integer))
            Columns.Add("RechnungsNummer", GetType(Integer))
            Columns.Add("MWST", GetType(Integer))
            Columns.Add("Datei", GetType(String))
        End Sub

        ''' <summary>
        ''' Together with NewRowFromBuilder, this makes NewRow and Fill create
        ''' _umsaetze_girokontoRow objects, so casting a row to the typed class succeeds.
        ''' </summary>
        Protected Overrides Function GetRowType() As Type
            Return GetType(_umsaetze_girokontoRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(builder As DataRowBuilder) As DataRow
            Return New _umsaetze_girokontoRow(builder)
        End Function
    End Class

    Public Class _umsaetze_girokontoRow
        Inherits DataRow

        Friend Sub New(builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        ''' <summary>
        ''' Each getter converts the indexer's Object to the property's type. On DBNull that
        ''' conversion throws, so nullable columns must be checked first, for example with
        ''' IsRechnungsNummerNull.
        ''' </summary>
        Public Property ID As Integer
            Get
                Return Me("ID")
            End Get
            Set(value As Integer)
                Me("ID") = value
            End Set
        End Property

        Public Property IBAN As String
            Get
                Return Me("IBAN")
            End Get
            Set(value As String)
                Me("IBAN") = value
            End Set
        End Property

        Public Property Buchungsdatum As Date
            Get
                Return Me("Buchungsdatum")
            End Get
            Set(value As Date)
                Me("Buchungsdatum") = value
            End Set
        End Property

        Public Property Buchungstext As String
            Get
                Return Me("Buchungstext")
            End Get
            Set(value As String)
                Me("Buchungstext") = value
            End Set
        End Property

        Public Property Betrag As Decimal
            Get
                Return Me("Betrag")
            End Get
            Set(value As Decimal)
                Me("Betrag") = value
            End Set
        End Property

        ''' <summary>
        ''' The stored Boolean is returned as it is. For a NULL value the conversion throws like the
        ''' others.
        ''' </summary>
        Public Property ImportInBuchhaltung As Boolean
            Get
                Return Me("ImportInBuchhaltung")
            End Get
            Set(value As Boolean)
                Me("ImportInBuchhaltung") = value
            End Set
        End Property

        Public Property MitMwSt As Boolean
            Get
                Return Me("MitMwSt")
            End Get
            Set(value As Boolean)
                Me("MitMwSt") = value
            End Set
        End Property

        Public Property ImportInGruppe As Integer
            Get
                Return Me("ImportInGruppe")
            End Get
            Set(value As Integer)
                Me("ImportInGruppe") = value
            End Set
        End Property

        Public Property IDNR As Integer
            Get
                Return Me("IDNR")
            End Get
            Set(value As Integer)
                Me("IDNR") = value
            End Set
        End Property

        Public Property RechnungsNummer As Integer
            Get
                Return Me("RechnungsNummer")
            End Get
            Set(value As Integer)
                Me("RechnungsNummer") = value
            End Set
        End Property

        Public Property MWST As Integer
            Get
                Return Me("MWST")
            End Get
            Set(value As Integer)
                Me("MWST") = value
            End Set
        End Property

        Public Property Datei As String
            Get
                Return Me("Datei")
            End Get
            Set(value As String)
                Me("Datei") = value
            End Set
        End Property

        ''' <summary>
        ''' The check is true when the column holds DBNull; it is the guard to use before reading
        ''' RechnungsNummer.
        ''' </summary>
        Public Function IsRechnungsNummerNull() As Boolean
            Return IsNull("RechnungsNummer")
        End Function

        Public Function IsMWSTNull() As Boolean
            Return IsNull("MWST")
        End Function
    End Class
End Class

Namespace dsBankkontoUmsaetzeTableAdapters
    Public Class umsaetze_girokontoTableAdapter
        Inherits MySqlTableAdapter

        Public Sub New()
            ' The table name is quoted with backticks because it contains a hyphen. Rows come
            ' newest first, and only those on or after @DatumAb.
            MyBase.New("select ID, IBAN, Buchungsdatum, Buchungstext, Betrag, ImportInBuchhaltung, Importiert, MitMwSt, ImportInGruppe, IDNR, RechnungsNummer, MWST, Datei
                        from `umsaetze-girokonto` where Buchungsdatum >= @DatumAb order by Buchungsdatum desc")
        End Sub

        ''' <summary>Loads the movements booked on or after DatumAb.</summary>
        Public Overloads Function Fill(table As DataTable, DatumAb As Date) As Integer
            ' Taking .Date drops the time of day. For example, 2024-03-05 14:30 becomes 2024-03-05
            ' 00:00, so a movement booked at 09:00 that day is still loaded.
            Return Fill(table, {New MySqlParameter("DatumAb", DatumAb.Date)})
        End Function
    End Class
End Namespace
