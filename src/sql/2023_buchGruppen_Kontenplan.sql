-- Chart of booking groups (Kontenplan). Fixed ids: importing the file again adds nothing twice.
-- FinanzOnlineNr: the line of the income tax return; FinanzOnlineNrUst: the line of the VAT return.
-- Incoming VAT is booked to the group named 'MWST <rate>', the VAT of payments to the group '060r'.
INSERT IGNORE INTO buchgruppen (ID, GruppeName, FinanzOnlineBereich, FinanzOnlineNr, FinanzOnlineNrUst, FinanzOnlineNotiz, UstRelevant, EinkommenRelevant, Privatanteil) VALUES
(1, 'Erlöse 20%', 'Erträge', '9040', '022', 'Umsätze zum Normalsteuersatz', 1, 1, 0),
(2, 'Erlöse 10%', 'Erträge', NULL, '029', 'Umsätze zum ermäßigten Steuersatz', 1, 1, 0),
(3, 'MWST 20', 'Umsatzsteuer', NULL, NULL, 'Umsatzsteuer 20% der Erlöse', 0, 0, 0),
(4, 'MWST 10', 'Umsatzsteuer', NULL, NULL, 'Umsatzsteuer 10% der Erlöse', 0, 0, 0),
(5, 'Vorsteuer', 'Umsatzsteuer', NULL, '060r', 'Vorsteuer der Ausgaben', 0, 0, 0),
(6, 'Büromaterial', 'Aufwand', '9230', '060', 'Büro- und Verwaltungsaufwand', 1, 1, 0),
(7, 'Miete', 'Aufwand', '9180', '060', 'Miete und Pacht', 1, 1, 0),
(8, 'Reisekosten', 'Aufwand', '9160', '060', 'Reise- und Fahrtspesen', 1, 1, 0),
(9, 'Bankspesen', 'Aufwand', '9230', NULL, 'Spesen des Geldverkehrs, ohne Umsatzsteuer', 0, 1, 0);
