-- History and finances tabs: patient 2's history entry and prepayment, which patient 1's
-- tabs must not list; titles of the open-invoices grid, which Finanzen captions as Offene_Rechnungen.
insert into kg values (7000, 2, '2024-05-01', 'Kontrolle, kein Befund.');
insert into zahlung (nrzahlung, nrdebitor, nrfaktura, nrbehandlung, betrag, nrkonto, valuta, vorauszahlung,
                     status, statusdatum, aktiv, erstellt_am, mutiert_am, mutierer) values
(7000, 2, 0, 0, 20.00, 3, '2024-03-20', true, 1, '2024-03-20', true, '2024-03-20', '2024-03-20', 1);
insert into spaltendata (tabelle, spalte, titel) values
('Offene_Rechnungen', 'nrfaktura', 'Rechnung'), ('Offene_Rechnungen', 'offen', 'Offen');
update dbkey set wert = greatest(wert, 7000) where name = 'Zahlung';
