-- Treatments: patient 5000 with its own billing defaults, the worked example of
-- Recalc_Totale as treatment 5000 (services 1000, of which 400 SSO 4000-4999; prepayment 200;
-- one instalment with surcharge 20; discount still 0) and an inactive treatment 5001.
insert into estyp values (5000, 'ESR rot', '01', '654321', '010005000');
insert into privat (nrprivat, nranrede, name, vorname, plz, ort, patient, nrrgtyp, rabatt, estyp, aktiv)
    values (5000, 1, 'Zeller', 'Urs', '6000', 'Luzern', true, 2, 5, 5000, true);
insert into behandlu (nrbehandlung, nrpatient, nrbehandler, nrrgtyp, nrabrechnungstyp, nransatz, nrtaxpunkt,
                      taxpunktwert, nrestyp, rabatt, rabattgesamt, anzahlraten, ratenzuschlag,
                      behandlungsbeginn, total, status, aktiv) values
(5000, 5000, 1, 1, 1, 1, 1, 3.10, 5000, 0, false, 1, 20, '2024-05-02', 820, 1, true),
(5001, 5000, 1, 1, 1, 1, 1, 3.10, 5000, 0, false, 0, 0, '2024-06-01', 0, 1, false);
insert into leistung (nrleistung, nrbehandlung, datum, sso_nummer, bezd, taxpunkte, menge, frankenprotaxpunkt,
                      total, absolut, aktiv) values
(5000, 5000, '2024-05-02', '1010', 'Untersuchung', 0, 1, 600, 600, true, true),
(5001, 5000, '2024-05-02', '4010', 'Füllung einflächig', 0, 1, 400, 400, true, true);
insert into zahlung (nrzahlung, nrdebitor, nrbehandlung, betrag, vorauszahlung, status, aktiv)
    values (5000, 5000, 5000, 200, true, 1, true);
update dbkey set wert = greatest(wert, case name when 'Privat' then 5000 when 'Behandlung' then 5001
    when 'Zahlung' then 5000 else wert end);
