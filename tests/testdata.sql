-- Demo and test data on top of db/schema.sql: bash db/create_db.sh dpm tests/testdata.sql

insert into privat (nrprivat, nranrede, nrtitel, name, vorname, strasse, plz, ort, briefanrede, sprache,
                    nrgeschlecht, gebdat, nrarbeitgeber, telp, e_mail, patient, garant, behandler,
                    nrrgtyp, rabatt, estyp, gueltigab, erstellt_am, mutiert_am, mutierer)
values
(1, 1, 1, 'Muster', 'Hans', 'Bahnhofstrasse 1', '3000', 'Bern', 'Sehr geehrter Herr Dr. Muster', 'D',
    1, '1960-05-04', 50003, '031 111 11 11', 'hans.muster@example.ch', true, false, true,
    1, 0, 1, '2020-01-01', '2020-01-01', '2020-01-01', 1),
(2, 2, 0, 'Meier', 'Anna', 'Seestrasse 5', '8000', 'Zürich', 'Sehr geehrte Frau Meier', 'D',
    2, '1985-11-23', 0, '044 222 22 22', null, true, true, false,
    3, 10, 1, '2020-01-01', '2020-01-01', '2020-01-01', 1),
(3, 1, 0, 'Keller', 'Peter', 'Rheinweg 9', '4000', 'Basel', 'Sehr geehrter Herr Keller', 'F',
    1, '1992-02-17', 0, null, null, true, false, false,
    1, 0, 1, '2020-01-01', '2020-01-01', '2020-01-01', 1),
(4, 2, 1, 'Weiss', 'Laura', 'Praxisweg 2', '3000', 'Bern', 'Sehr geehrte Frau Dr. Weiss', 'D',
    2, '1975-08-30', 0, null, null, false, false, true,
    1, 0, 1, '2020-01-01', '2020-01-01', '2020-01-01', 1);

insert into firma (nrfirma, name1, name2, strasse, plz, ort, tel, sprache, ag, vs, kk, iv, fs, garant,
                   gueltigab, aktiv, erstellt_am, mutiert_am, mutierer)
values
(50001, 'Helvetia Versicherung', 'Schadenabteilung', 'Marktgasse 10', '3000', 'Bern', '031 333 33 33', 'D',
    false, true, false, false, false, true, '2020-01-01', true, '2020-01-01', '2020-01-01', 1),
(50002, 'Krankenkasse Sana', null, 'Limmatquai 3', '8000', 'Zürich', '044 444 44 44', 'D',
    false, false, true, false, false, true, '2020-01-01', true, '2020-01-01', '2020-01-01', 1),
(50003, 'Muster AG', null, 'Industrieweg 7', '3000', 'Bern', '031 555 55 55', 'D',
    true, false, false, false, false, false, null, true, '2020-01-01', '2020-01-01', 1),
(50004, 'Sozialdienst Basel', 'IV-Stelle', 'Spitalstrasse 4', '4000', 'Basel', '061 666 66 66', 'D',
    false, false, false, true, true, true, null, true, '2020-01-01', '2020-01-01', 1);

insert into firmaap (nrfirmaap, nrfirma, name, vorname, tel, aktiv, erstellt_am, mutiert_am, mutierer) values
(1, 50001, 'Brunner', 'Eva', '031 333 33 34', true, '2020-01-01', '2020-01-01', 1),
(2, 50001, 'Roth', 'Max', '031 333 33 35', true, '2020-01-01', '2020-01-01', 1),
(3, 50001, 'Alt', 'Otto', null, false, '2020-01-01', '2020-01-01', 1),
(4, 50002, 'Frei', 'Urs', '044 444 44 45', true, '2020-01-01', '2020-01-01', 1);

insert into tarife values (1, 'SSO-Tarif 01.04.1994', 1000, 5999), (2, 'Zahntechnik', 6000, 6999),
                          (3, 'Dentotar', null, null);
insert into tarifgrp values (1, 'Diagnostik', 1000, 1999), (2, 'Prophylaxe', 2000, 2999),
                            (3, 'Konservierende Zahnmedizin', 4000, 4999), (4, 'Material', 6000, 6999);
insert into tarif (nrtarif, nrtarifgruppe, sso_nummer, bezd, privattarif, suvatarif, minimaltarif,
                   maximaltarif, taxpunkte_uv_mv_iv, frankenbetrag) values
(1, 1, 1010, 'Untersuchung', 12, 13, 10, 14, 13, 0),
(2, 1, 1020, 'Röntgenbild', 8, 9, 7, 10, 9, 0),
(3, 2, 2010, 'Zahnreinigung pro 5 Min.', 10, 11, 9, 12, 11, 0),
(4, 3, 4010, 'Füllung einflächig', 30, 32, 28, 34, 32, 0),
(5, 3, 4020, 'Füllung zweiflächig', 45, 48, 42, 50, 48, 0),
(6, 4, 6010, 'Abdruckmaterial', 0, 0, 0, 0, 0, 25.00);
insert into tarpaket values (1, 'Kontrolle');
insert into paketpos values (1, 1, 1), (2, 1, 2);
insert into dentotar (nrdentotar, level, kapitelleistung, kapitelnrneu, leistungnrneu, leistungd,
                      abrechnungseinheit, pp_privat, pp_min, pp_max, taxpunkte_uv_mv_iv) values
(1, 1, 'Kap', '00', null, 'Allgemeines', null, 0, 0, 0, 0),
(2, 1, 'Kap', '01', null, 'Untersuchungen', null, 0, 0, 0, 0),
(3, 1, 'Kap', '02', null, 'Füllungen', null, 0, 0, 0, 0),
(4, 3, 'Lei', '01.1', '01010', 'Eintrittsuntersuchung', 'TP', 18, 16, 22, 20),
(5, 3, 'Lei', '01.1', '01020', 'Röntgenbild klein', 'TP', 8, 7, 10, 9),
(6, 3, 'Lei', '02.1', '02010', 'Füllung einflächig', 'TP', 28, 26, 32, 30);

-- Patient 1: open (1), closed (2), invoiced (3), estimate open (4), estimate closed (5);
-- patient 2: open, billed by Dentotar (6); patient 3: none.
insert into behandlu (nrbehandlung, nrpatient, nrbehandler, nrgarant, nransprechpartner, nrrgtyp,
                      nrabrechnungstyp, nransatz, nrtaxpunkt, taxpunktwert, nrestyp, rabatt, anzahlraten,
                      behandlungsbeginn, total, status, statusdatum, aktiv, erstellt_am, mutiert_am, mutierer)
values
(1, 1, 1, 50001, 1, 1, 1, 1, 1, 3.10, 1, 0, 0, '2024-03-01', 148.20, 1, '2024-03-01', true, '2024-03-01', '2024-03-01', 1),
(2, 1, 1, 0, 0, 1, 1, 1, 1, 3.10, 1, 0, 0, '2024-02-01', 130.20, 2, '2024-02-20', true, '2024-02-01', '2024-02-20', 1),
(3, 1, 1, 0, 0, 1, 1, 1, 1, 3.10, 1, 0, 0, '2024-01-10', 139.50, 3, '2024-01-31', true, '2024-01-10', '2024-01-31', 1),
(4, 1, 4, 0, 0, 1, 1, 1, 1, 3.10, 1, 0, 0, '2024-04-01', 93.00, 4, '2024-04-01', true, '2024-04-01', '2024-04-01', 1),
(5, 1, 4, 0, 0, 1, 1, 1, 1, 3.10, 1, 0, 0, '2023-11-15', 0, 5, '2023-11-20', true, '2023-11-15', '2023-11-20', 1),
(6, 2, 4, 0, 0, 3, 3, 3, 5, 1.00, 1, 10, 0, '2024-03-15', 20.00, 1, '2024-03-15', true, '2024-03-15', '2024-03-15', 1);

insert into leistung (nrleistung, nrbehandlung, datum, sso_nummer, bezd, taxpunkte, menge, frankenprotaxpunkt,
                      total, absolut, nrbehandler, nrtarifgruppe, nrtarif, aktiv, erstellt_am, mutiert_am, mutierer)
values
(1, 1, '2024-03-01', '1010', 'Untersuchung', 12, 1, 3.10, 37.20, false, 1, 1, 1, true, '2024-03-01', '2024-03-01', 1),
(2, 1, '2024-03-01', '4010', 'Füllung einflächig', 30, 2, 3.10, 186.00, false, 1, 3, 4, true, '2024-03-01', '2024-03-01', 1),
(3, 1, '2024-03-01', '6010', 'Abdruckmaterial', 0, 1, 25.00, 25.00, true, 1, 4, 6, true, '2024-03-01', '2024-03-01', 1),
(4, 1, '2024-03-01', '1020', 'Röntgenbild', 8, 1, 3.10, 24.80, false, 1, 1, 2, false, '2024-03-01', '2024-03-02', 1),
(5, 2, '2024-02-01', '1010', 'Untersuchung', 12, 1, 3.10, 37.20, false, 1, 1, 1, true, '2024-02-01', '2024-02-01', 1),
(6, 2, '2024-02-01', '2010', 'Zahnreinigung pro 5 Min.', 10, 3, 3.10, 93.00, false, 1, 2, 3, true, '2024-02-01', '2024-02-01', 1),
(7, 3, '2024-01-10', '4020', 'Füllung zweiflächig', 45, 1, 3.10, 139.50, false, 1, 3, 5, true, '2024-01-10', '2024-01-10', 1),
(8, 4, '2024-04-01', '4010', 'Füllung einflächig', 30, 1, 3.10, 93.00, false, 4, 3, 4, true, '2024-04-01', '2024-04-01', 1),
(9, 6, '2024-03-15', '01010', 'Eintrittsuntersuchung', 20, 1, 1.00, 20.00, false, 4, 0, 0, true, '2024-03-15', '2024-03-15', 1);

-- Invoice 1 of treatment 3, partly paid; a prepayment on treatment 1.
insert into faktura values (1, 1, 3, 1, 0, 139.50, '2024-01-31', 0, true, '2024-01-31', '2024-01-31', 1);
insert into zahlung (nrzahlung, nrdebitor, nrfaktura, nrbehandlung, betrag, nrkonto, valuta, vorauszahlung,
                     status, statusdatum, aktiv, erstellt_am, mutiert_am, mutierer) values
(1, 1, 1, 3, 50.00, 1, '2024-02-15', false, 0, '2024-02-15', true, '2024-02-15', '2024-02-15', 1),
(2, 1, 0, 1, 100.00, 2, '2024-03-01', true, 1, '2024-03-01', true, '2024-03-01', '2024-03-01', 1);

insert into kg values (1, 1, '2024-01-10', 'Karies 36 distal, Füllung geplant.'),
                      (2, 1, '2024-03-01', 'Kontrolle, Füllung 46 okklusal.');

insert into plz values ('3000', 'Bern'), ('4000', 'Basel'), ('6000', 'Luzern'), ('8000', 'Zürich');

insert into spaltendata (tabelle, spalte, titel) values
('leistung', 'sso_nummer', 'Position'), ('leistung', 'bezd', 'Bezeichnung'), ('leistung', 'menge', 'Menge'),
('leistung', 'taxpunkte', 'Taxpunkte'), ('leistung', 'total', 'Total'),
('kg', 'datum', 'Datum'), ('kg', 'eintrag', 'Eintrag'),
('firmaap', 'name', 'Name'), ('firmaap', 'vorname', 'Vorname');

insert into auswertung values
(1, 'Patientenliste', 'select nrprivat, name, vorname, ort from privat where aktiv=1 order by name', 'Liste', true),
(10, 'Rechnung ESR', 'select b.*, p.name, p.vorname, p.strasse, p.plz, p.ort from behandlu b join privat p on p.nrprivat = b.nrpatient', 'Fakturierung', true),
(11, 'Rechnung ESR Rate', 'select b.*, p.name, p.vorname, p.strasse, p.plz, p.ort from behandlu b join privat p on p.nrprivat = b.nrpatient', 'Fakturierung', true);
insert into reportdatei values
(1, convert_to('<?xml version="1.0" encoding="utf-8"?><Report ReportInfo.Name="Patientenliste"/>', 'UTF8')),
(10, convert_to('<?xml version="1.0" encoding="utf-8"?><Report ReportInfo.Name="Rechnung ESR"/>', 'UTF8')),
(11, convert_to('<?xml version="1.0" encoding="utf-8"?><Report ReportInfo.Name="Rechnung ESR Rate"/>', 'UTF8'));

update dbkey set wert = case name when 'Privat' then 10 when 'Behandlung' then 10 when 'Leistung' then 20
                                  when 'Zahlung' then 10 when 'Firmaap' then 10 else 1 end;
