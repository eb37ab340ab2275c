' Reads a bank or card export in CSV form and stores each usable line as a row of the
' `umsaetze-girokonto` table, counting processed lines on the import form. ImportiereDatei picks
' one of three line parsers by bank name. Each parser splits on semicolons, maps that export's
' columns onto the same nine table columns and turns the amount into dot-decimal text. It drops
' lines whose amount is not numeric or whose booking date is before the cut-off. Text values have
' quotes stripped and are escaped into single-quoted literals of an INSERT IGNORE statement, and
' an error on one line is shown in a message box without stopping the loop.
Imports System.Globalization
Imports System.IO
Imports IntraSell_DLL
Imports MySql.Data.MySqlClient

Public Module ModuleBankCSVImport
    Public Sub ImportiereDatei(form As ImportBankkontoBewegungen, dateiname As String, bankname As String)
        Dim lines As Integer = 0

        ' HelloBank and EasyBank lines older than 180 days are skipped, while Visa gets a 730-day
        ' window passed directly at its call.
        Dim abDatum As Date = Today.AddDays(-180)
        If File.Exists(dateiname) Then
            Dim sr As New StreamReader(dateiname)
            ' Peek returns -1 at end of stream, and each parser call consumes one line through its
            ' ReadLine argument.
            Do Until sr.Peek = -1
                If bankname = "HelloBank" Then
                    ParseUndImportHelloBank(sr.ReadLine, abDatum)
                ElseIf bankname = "EasyBank" Then
                    ParseUndImportEasyBank(sr.ReadLine, abDatum)
                ElseIf bankname = "Visa" Then
                    ParseUndImportVisa(sr.ReadLine, Today.AddDays(-730))
                End If

                ' Invoke runs the counter update on the thread that owns the form, so the label
                ' can change while the import runs elsewhere.
                form.Invoke(Sub()
                                lines += 1
                                form.LabelStatus.Text = lines
                                form.LabelStatus.Refresh()
                            End Sub)
            Loop
            sr.Close()
        Else
            MessageBox.Show($"File {dateiname} does not exist")
        End If
    End Sub


    Private Sub ParseUndImportHelloBank(csvZeile As String, abDatum As Date)
        Dim sql As String = ""
        Try

            ' Columns are taken by position, so a line with fewer than ten fields throws and is
            ' reported by the Catch; a text header fails the numeric test and is skipped silently.
            Dim col() = csvZeile.Split(";"c)

            Dim iBAN As String = col(0)
            Dim auszugsnummer As String = col(1)
            Dim buchungsdatum As String = col(2)
            Dim valutadatum As String = col(3)
            Dim umsatzZeit As String = col(4)
            Dim zahlungsReferenzRechnungsnummer As Object = Clean(col(5))
            Dim waehrung As String = col(6)
            ' German amount text becomes dot-decimal: "1.234,56" drops the thousands dot to
            ' "1234,56", then the comma becomes a dot, giving "1234.56". The result goes unquoted
            ' into {7}, which the IsNumeric check guards.
            Dim betragStr = Replace(Replace(col(7), ".", ""), ",", ".")
            Dim buchungsText As Object = Clean(col(8))
            Dim buchungstext2 As Object = Clean(col(9))
            If IsNumeric(betragStr) Then

                ' The date is parsed with the current culture only for the cut-off test; the
                ' column receives the raw text, and an unparseable date lands in the Catch.
                Dim dBuchungsdatum As DateTime = DateTime.Parse(buchungsdatum)
                If dBuchungsdatum >= abDatum Then
                    ' INSERT IGNORE makes MySQL skip a row that collides with a unique key instead
                    ' of failing, so overlapping exports add no duplicates as far as the table's
                    ' keys reach. The two texts are joined by a space.
                    sql = String.Format("insert ignore into `umsaetze-girokonto` (
	                        `IBAN`,
	                        `Auszugsnummer`,
	                        `Buchungsdatum`,
	                        `Valutadatum`,
	                        `Umsatzzeit`,
	                        `Zahlungsreferenz`,
	                        `Waehrung`,
	                        `Betrag`,
	                        `Buchungstext`)
                    Values ('{0}',
                            '{1}',
                            '{2}',
                            '{3}',
                            '{4}',
                            '{5}',
                            '{6}',
                             {7},
                            '{8} {9}')", SqlText(iBAN), SqlText(auszugsnummer), SqlText(buchungsdatum), SqlText(valutadatum), SqlText(umsatzZeit),
                                    SqlText(zahlungsReferenzRechnungsnummer), SqlText(waehrung), betragStr, SqlText(buchungsText),
                                    SqlText(buchungstext2))

                    RunSQL(sql)
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message & " Möglicher Fehler in sql:" & sql)
        End Try
    End Sub
    Private Sub ParseUndImportEasyBank(csvZeile As String, abDatum As Date)
        Dim sql As String = ""
        Try

            Dim col() = csvZeile.Split(";"c)

            ' The EasyBank layout is column 1 text, 2 booking date, 3 value date (also used as
            ' Umsatzzeit), 4 amount and 5 purpose; Auszugsnummer stays empty.
            Dim iBAN As String = col(0)
            Dim auszugsnummer As String = ""
            Dim zahlungsReferenzRechnungsnummer As Object = Clean(col(5))
            ' The uncleaned purpose text fills placeholder {6}, the Waehrung column, and its
            ' cleaned copy fills Zahlungsreferenz.
            Dim verwendungsZweck As String = col(5)
            Dim betragStr = Replace(Replace(col(4), ".", ""), ",", ".")
            Dim buchungsText As Object = Clean(col(1))
            Dim buchungstext2 As String = ""
            If IsNumeric(betragStr) Then
                Dim buchungsdatum As String = ToMySQLDate(col(2))
                Dim valutadatum As String = ToMySQLDate(col(3))
                Dim umsatzZeit As String = ToMySQLDate(col(3))

                Dim dBuchungsdatum As DateTime = DateTime.Parse(buchungsdatum)
                If dBuchungsdatum >= abDatum Then
                    sql = String.Format("insert ignore into `umsaetze-girokonto` (
	                        `IBAN`,
	                        `Auszugsnummer`,
	                        `Buchungsdatum`,
	                        `Valutadatum`,
	                        `Umsatzzeit`,
	                        `Zahlungsreferenz`,
	                        `Waehrung`,
	                        `Betrag`,
	                        `Buchungstext`)
                    Values ('{0}',
                            '{1}',
                            '{2}',
                            '{3}',
                            '{4}',
                            '{5}',
                            '{6}',
                             {7},
                            '{8}{9}')", SqlText(iBAN), SqlText(auszugsnummer), SqlText(buchungsdatum), SqlText(valutadatum), SqlText(umsatzZeit),
                                    SqlText(zahlungsReferenzRechnungsnummer), SqlText(verwendungsZweck), betragStr, SqlText(buchungsText),
                                    SqlText(buchungstext2))

                    RunSQL(sql)
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message & " Möglicher Fehler in sql:" & sql)
        End Try
    End Sub

    Private Sub ParseUndImportVisa(csvZeile As String, abDatum As Date)
        Dim sql As String = ""
        Try

            Dim col = Clean(csvZeile).Replace("""", "").Split(";")

            ' The Visa layout is 0 booking date, 1 Umsatzzeit, 2 value date, 3 text, 4 the value
            ' stored as IBAN, 5 currency and 6 amount.
            Dim iBAN As Object = col(4)
            Dim auszugsnummer As String = ""
            Dim zahlungsReferenzRechnungsnummer As String = ""
            Dim waehrung As Object = col(5)
            Dim betragStr = Replace(Replace(col(6), ".", ""), ",", ".")
            Dim buchungsText As Object = Clean(col(3))
            Dim buchungstext2 As String = ""
            If IsNumeric(betragStr) Then
                Dim buchungsdatum As String = ToMySQLDateVisa(col(0))

                Dim valutadatum As String = ""
                ' If the value date cannot be parsed, for example when it is empty, the booking
                ' date takes its place so the row is still imported.
                Try
                    valutadatum = ToMySQLDateVisa(col(2))
                Catch
                    valutadatum = buchungsdatum
                End Try
                Dim umsatzZeit As String = ToMySQLDateVisa(col(1))

                Dim dBuchungsdatum As DateTime = DateTime.Parse(buchungsdatum)
                If dBuchungsdatum >= abDatum Then
                    sql = String.Format("insert ignore into `umsaetze-girokonto` (
	                        `IBAN`,
	                        `Auszugsnummer`,
	                        `Buchungsdatum`,
	                        `Valutadatum`,
	                        `Umsatzzeit`,
	                        `Zahlungsreferenz`,
	                        `Waehrung`,
	                        `Betrag`,
	                        `Buchungstext`)
                    Values ('{0}',
                            '{1}',
                            '{2}',
                            '{3}',
                            '{4}',
                            '{5}',
                            '{6}',
                             {7},
                            '{8}{9}')", SqlText(iBAN), SqlText(auszugsnummer), SqlText(buchungsdatum), SqlText(valutadatum), SqlText(umsatzZeit),
                                    SqlText(zahlungsReferenzRechnungsnummer), SqlText(waehrung), betragStr, SqlText(buchungsText),
                                    SqlText(buchungstext2))

                    RunSQL(sql)
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message & " Möglicher Fehler in sql:" & sql)
        End Try
    End Sub
    ''' <summary>
    ''' Parses with the current culture and returns yyyy-MM-dd text, which MySQL accepts as a DATE
    ''' literal.
    ''' </summary>
    Private Function ToMySQLDate(DateString As String) As String
        Return Format(DateTime.Parse(DateString), "yyyy-MM-dd")
    End Function

    ''' <summary>
    ''' The fixed de-DE culture reads day.month.year text day first, whatever the machine's
    ''' settings.
    ''' </summary>
    Private Function ToMySQLDateVisa(DateString As String) As String
        Return Format(DateTime.Parse(DateString, New CultureInfo("de-DE")), "yyyy-MM-dd")
    End Function
    Private Function Clean(v As String)
        Return v.Replace("'", "").Replace("""", "")
    End Function

    ''' <summary>
    ''' CStr converts Object-typed fields, and EscapeString makes the text fit inside a
    ''' single-quoted MySQL literal.
    ''' </summary>
    Private Function SqlText(v As Object) As String
        Return MySqlHelper.EscapeString(CStr(v))
    End Function
End Module
