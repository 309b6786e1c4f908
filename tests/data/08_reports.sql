-- A closed treatment of patient 2 in three instalments, for the invoicing run.
insert into behandlu (nrbehandlung, nrpatient, nrbehandler, nrrgtyp, nrabrechnungstyp, nransatz, nrtaxpunkt,
                      taxpunktwert, nrestyp, anzahlraten, behandlungsbeginn, total, status, statusdatum, aktiv)
values (8000, 2, 1, 1, 1, 1, 1, 3.10, 1, 3, '2024-05-01', 90.15, 2, '2024-05-20', true);
update dbkey set wert = greatest(wert, 8000) where name = 'Behandlung';
