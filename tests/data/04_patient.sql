-- Patient window: an inactive and an active patient of the same name for the search.
insert into privat (nrprivat, nranrede, name, vorname, plz, ort, patient, aktiv, mutierer) values
(4000, 1, 'Zollinger', 'Beat', '6000', 'Luzern', true, false, 1),
(4001, 1, 'Zollinger', 'Rolf', '6000', 'Luzern', true, true, 1);
update dbkey set wert = greatest(wert, 4001) where name = 'Privat';
