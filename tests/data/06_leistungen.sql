-- Services tab: a package with a point-based and a fixed-amount position.
insert into tarpaket values (6000, 'Füllung mit Material');
insert into paketpos values (6000, 6000, 4), (6001, 6000, 6);
-- Dentotar rows under the numbers of the package's positions (points, and a fixed franc amount).
insert into dentotar (nrdentotar, level, kapitelleistung, kapitelnrneu, leistungnrneu, leistungd,
                      abrechnungseinheit, pp_privat, pp_min, pp_max, taxpunkte_uv_mv_iv, frankenbetrag) values
(6000, 3, 'Lei', '02.1', '4010', 'Füllung', 'TP', 28, 26, 32, 30, 0),
(6001, 3, 'Lei', '02.1', '6010', 'Abdruckmaterial', 'CHF', 0, 0, 0, 0, 25);
