-- Column titles of the accounts table (master data grid captions).
insert into spaltendata (nrspaltendata, tabelle, spalte, titel) values
(10000, 'konto', 'nrkonto', 'Nr.'), (10001, 'konto', 'konto', 'Konto');
