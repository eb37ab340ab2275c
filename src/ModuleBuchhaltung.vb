' Books one imported bank transaction into the cash book inside a single transaction on CurrentDB.
' ImportiereRow reopens the connection, marks the bank row as imported and inserts the net amount
' into buchkassabuch. For rows with VAT it adds a second VAT entry, and AuszId_MWST links the two
' entries to each other in both directions. That linking depends on statement order, because each
' last_insert_id read must directly follow its own insert on the same connection. Any failure
' closes the connection and passes the exception on.
Imports IntraSell_DLL
Imports MySql.Data.MySqlClient

Module ModuleBuchhaltung

    Public Sub ImportiereRow(row As dsBankkontoUmsaetze._umsaetze_girokontoRow)
        Try
            ' Closing first means the transaction always begins on a freshly opened connection,
            ' even if earlier work left it open.
            If CurrentDB.State = ConnectionState.Open Then
                CurrentDB.Close()
            End If
            CurrentDB.Open()
            Dim t As MySqlTransaction = CurrentDB.BeginTransaction

            Dim sql As String
            Dim qry As MySqlCommand
            Dim betragOhneMwst As Double

            Dim MWST As Integer = 0
            Dim gruppe As Integer = row.ImportInGruppe
            Dim VorgangTyp As Object = Nothing
            Dim VorgangNummer As Object = Nothing

            ' A positive invoice number tags the booking as type AR with that number; otherwise
            ' both values stay Nothing.
            If Not row.IsRechnungsNummerNull Then
                If row.RechnungsNummer > 0 Then
                    VorgangTyp = "AR"
                    VorgangNummer = row.RechnungsNummer
                End If

            End If

            If row.MitMwSt Then
                MWST = row.MWST
                ' The gross amount is split by the rate, so 120 at 20 percent gives 120 / 1.2 =
                ' 100.00 net and 83.33 net for a gross of 100.
                betragOhneMwst = Math.Round(row.Betrag / (1 + (MWST / 100)), 2)
            Else
                betragOhneMwst = Math.Round(row.Betrag, 2)
            End If


            ' The sign chooses the column, and zero counts as income. Stored amounts are positive:
            ' -120 at 20 percent gives net -100, written as -1 * -100 = 100 in BetragAusgang.
            Dim betragSpalte As String = IIf(row.Betrag < 0, "BetragAusgang", "BetragEingang")
            Dim idnr As Integer = 1
            ' IDNR falls back to 1 when IsNull reports the row's value as null.
            If Not IsNull(row.IDNR) Then idnr = row.IDNR
            sql = "update `umsaetze-girokonto` set ImportInBuchhaltung=True, Importiert=True, MitMwSt=@MitMWST, ImportInGruppe=@Gruppe, IDNR=@IDNR, RechnungsNummer=@RechnungsNummer
                where ID=@ID"
            qry = New MySqlCommand(sql)
            qry.Connection = CurrentDB

            qry.Parameters.AddWithValue("MitMwSt", row.MitMwSt)
            qry.Parameters.AddWithValue("Gruppe", gruppe)
            qry.Parameters.AddWithValue("IDNR", idnr)
            qry.Parameters.AddWithValue("ID", row.ID)
            qry.Parameters.AddWithValue("MWST", If(row.IsMWSTNull, 0, row.MWST))
            qry.Parameters.AddWithValue("RechnungsNummer", If(row.IsRechnungsNummerNull, 0, row.RechnungsNummer))
            RunSQL(qry)

            ' The column name comes only from the fixed pair chosen above, and every value goes
            ' through a parameter.
            sql = $"INSERT INTO buchkassabuch (IDNR, Datum, Typ, Konto, {betragSpalte}, InBuchhaltung, Gruppe, Beschreibung, VorgangTyp, VorgangNummer, Datei) 
                VALUES (@IDNR, @Datum, @Typ, @Konto, @EinAusGang, @InBuchhaltung, @Gruppe, @Beschreibung, @VorgangTyp, @VorgangNummer, @Datei)"
            qry = New MySqlCommand(sql)
            qry.Connection = CurrentDB

            qry.Parameters.AddWithValue("IDNR", idnr)
            qry.Parameters.AddWithValue("Datum", row.Buchungsdatum)
            qry.Parameters.AddWithValue("Typ", "Bank")
            qry.Parameters.AddWithValue("Konto", row.IBAN)
            qry.Parameters.AddWithValue("EinAusGang", IIf(row.Betrag < 0, -1, 1) * betragOhneMwst)
            qry.Parameters.AddWithValue("InBuchhaltung", True)
            qry.Parameters.AddWithValue("Gruppe", gruppe)
            qry.Parameters.AddWithValue("Beschreibung", row.Buchungstext)
            qry.Parameters.AddWithValue("VorgangTyp", VorgangTyp)
            qry.Parameters.AddWithValue("VorgangNummer", VorgangNummer)
            qry.Parameters.AddWithValue("Datei", row.Datei)
            RunSQL(qry)
            If row.MitMwSt Then
                Dim mwstGruppe As Object
                Dim mwstBetrag As Double
                ' For -120 at 20 percent, -120 - (-100) = -20 is flipped to 20, so the VAT entry,
                ' like the net one, is positive in its column.
                mwstBetrag = Math.Round(row.Betrag - betragOhneMwst, 2)
                mwstBetrag = IIf(row.Betrag < 0, -1, 1) * mwstBetrag
                If betragSpalte = "BetragEingang" Then
                    ' Income VAT goes to the group whose name contains the rate, such as "MWST
                    ' 20", and expenses use the group with finanzonlinenrust 060r.
                    mwstGruppe = FirstRow($"select id from buchGruppen where gruppename like '%MWST {row.MWST}%'")
                Else
                    mwstGruppe = FirstRow($"select id from buchGruppen where finanzonlinenrust = '060r'")
                End If

                ' When no numeric group id is found, the booking stops here and the Catch closes
                ' the connection and rethrows.
                If Not IsNumeric(mwstGruppe) Then
                    Throw New Exception("Mwst Gruppe konnte nicht ermittelt werden!")
                End If

                ' LAST_INSERT_ID is the KBID of the net entry inserted just above on this connection.
                Dim vorigerKBID As Object = FirstRow("select last_insert_id()")

                sql = $"INSERT INTO buchkassabuch (IDNR, Datum, Typ, Konto, {betragSpalte}, InBuchhaltung, Gruppe, Beschreibung, AuszId_MWST, VorgangTyp, VorgangNummer, Datei) 
                VALUES (@IDNR, @Datum, @Typ, @Konto, @EinAusGang, @InBuchhaltung, @Gruppe, @Beschreibung, @AuszId_MWST, @VorgangTyp, @VorgangNummer, @Datei)"
                qry = New MySqlCommand(sql)
                qry.Connection = CurrentDB
                qry.Parameters.AddWithValue("IDNR", idnr)
                qry.Parameters.AddWithValue("Datum", row.Buchungsdatum)
                qry.Parameters.AddWithValue("Typ", "Bank")
                qry.Parameters.AddWithValue("Konto", row.IBAN)
                qry.Parameters.AddWithValue("EinAusGang", mwstBetrag)
                qry.Parameters.AddWithValue("InBuchhaltung", True)
                qry.Parameters.AddWithValue("Gruppe", mwstGruppe)
                qry.Parameters.AddWithValue("Beschreibung", row.Buchungstext)
                qry.Parameters.AddWithValue("AuszId_MWST", vorigerKBID)
                qry.Parameters.AddWithValue("VorgangTyp", VorgangTyp)
                qry.Parameters.AddWithValue("VorgangNummer", VorgangNummer)
                qry.Parameters.AddWithValue("Datei", row.Datei)
                RunSQL(qry)
                ' After the VAT insert, LAST_INSERT_ID is the VAT entry. It is written back into
                ' the net entry to complete the two-way link.
                Dim mwstKBID As Object = FirstRow("select last_insert_id()")

                RunSQL($"update buchkassabuch set  AuszId_MWST={mwstKBID} where KBID={vorigerKBID}")

            End If

            ' Commit is reached only after every statement above ran without an exception.
            t.Commit()
        Catch ex As Exception
            ' Closing the connection rolls back what the open transaction wrote. The error goes on
            ' to the caller, which reports it and so does not show the booking as done.
            CurrentDB.Close()
            Throw
        End Try

    End Sub

End Module
