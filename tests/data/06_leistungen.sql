-- Issue 6 (services tab): a package with a point-based and a fixed-amount position.
insert into tarpaket values (6000, 'Füllung mit Material');
insert into paketpos values (6000, 6000, 4), (6001, 6000, 6);
