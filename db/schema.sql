-- DPM2016 database for PostgreSQL 15. The program's SQL was written for SQL Server and stays as
-- written: flags are boolean and compare with integers (aktiv=1), text joins with + (name1+', '+ort).
-- Names are unquoted and fold to lower case.

create function bool_eq_int(boolean, integer) returns boolean language sql immutable
    as 'select $1 = ($2 <> 0)';
create operator = (leftarg = boolean, rightarg = integer, function = bool_eq_int);
create function text_plus(text, text) returns text language sql immutable as 'select $1 || $2';
create operator + (leftarg = text, rightarg = text, function = text_plus);

-- Persons: patients, treaters, private guarantors. Row 0 is the template for a new patient.
create table privat (
    nrprivat integer primary key,
    nranrede integer not null default 0,
    nrtitel integer not null default 0,
    name varchar(60),
    vorname varchar(60),
    coadresse varchar(60),
    strasse varchar(60),
    plz varchar(10),
    ort varchar(60),
    briefanrede varchar(120),
    sprache varchar(2) not null default 'D',
    status integer not null default 1,
    nrgeschlecht integer not null default 0,
    gebdat date,
    ahvnr varchar(20),
    beruf varchar(60),
    nrarbeitgeber integer not null default 0,
    telp varchar(30),
    telg varchar(30),
    natel varchar(30),
    faxp varchar(30),
    faxg varchar(30),
    e_mail varchar(80),
    web varchar(80),
    bemerkung text,
    patient boolean not null default false,
    garant boolean not null default false,
    gesvertreter boolean not null default false,
    hausarzt boolean not null default false,
    zahnarzt boolean not null default false,
    behandler boolean not null default false,
    dhpat boolean not null default false,
    nichtaufbieten boolean not null default false,
    nichtannehmen boolean not null default false,
    betreibung boolean not null default false,
    nrrgtyp integer not null default 1,
    rabatt numeric(5,2) not null default 0,
    estyp integer not null default 1,
    gueltigab timestamp,
    gueltigbis timestamp,
    aktiv boolean not null default true,
    erstellt_am timestamp,
    mutiert_am timestamp,
    mutierer integer not null default 0
);

-- Companies (numbers from 50000 up) and their contact persons.
create table firma (
    nrfirma integer primary key,
    name1 varchar(80),
    name2 varchar(80),
    strasse varchar(60),
    postfach varchar(30),
    plz varchar(10),
    ort varchar(60),
    tel varchar(30),
    fax varchar(30),
    natel varchar(30),
    e_mail varchar(80),
    web varchar(80),
    bemerkung text,
    sprache varchar(2) not null default 'D',
    status integer not null default 1,
    ag boolean not null default false,
    vs boolean not null default false,
    kk boolean not null default false,
    iv boolean not null default false,
    fs boolean not null default false,
    garant boolean not null default false,
    gueltigab timestamp,
    gueltigbis timestamp,
    aktiv boolean not null default true,
    erstellt_am timestamp,
    mutiert_am timestamp,
    mutierer integer not null default 0
);

create table firmaap (
    nrfirmaap integer primary key,
    nrfirma integer not null,
    name varchar(60),
    vorname varchar(60),
    funktion varchar(60),
    tel varchar(30),
    e_mail varchar(80),
    aktiv boolean not null default true,
    erstellt_am timestamp,
    mutiert_am timestamp,
    mutierer integer not null default 0
);

-- Treatments (status 1 open, 2 closed, 3 invoiced, 4 and 5 cost estimate open and closed).
-- Row 0 is the template for a new treatment.
create table behandlu (
    nrbehandlung integer primary key,
    nrpatient integer not null default 0,
    nrbehandler integer not null default 0,
    nrgarant integer not null default 0,
    nransprechpartner integer not null default 0,
    nrrgtyp integer not null default 1,
    nrabrechnungstyp integer not null default 1,
    nransatz integer not null default 1,
    nrtaxpunkt integer not null default 1,
    taxpunktwert numeric(10,2) not null default 0,
    nrestyp integer not null default 1,
    rabatt numeric(5,2) not null default 0,
    rabattgesamt boolean not null default false,
    anzahlraten numeric(4,0) not null default 0,
    ratenzuschlag numeric(10,2) not null default 0,
    ungeraterateamstart boolean not null default false,
    andrucken_taxpunkte boolean not null default false,
    mitdatum boolean not null default false,
    fallnummer varchar(30) not null default '',
    rechnungsbemerkung text not null default '',
    behandlungsbeginn timestamp,
    behandlungsende timestamp,
    rgstellung timestamp,
    total numeric(12,2) not null default 0,
    status integer not null default 1,
    statusdatum timestamp,
    aktiv boolean not null default true,
    erstellt_am timestamp,
    mutiert_am timestamp,
    mutierer integer not null default 0
);

-- Services of a treatment; absolut marks a fixed franc amount that repricing leaves alone.
create table leistung (
    nrleistung integer primary key,
    nrbehandlung integer not null,
    datum timestamp,
    sso_nummer varchar(20),
    bezd text,
    taxpunkte numeric(10,2) not null default 0,
    menge numeric(10,2) not null default 1,
    frankenprotaxpunkt numeric(10,2) not null default 0,
    total numeric(12,2) not null default 0,
    absolut boolean not null default false,
    nrbehandler integer not null default 0,
    nrtarifgruppe integer not null default 0,
    nrtarif integer not null default 0,
    mandant integer not null default 1,
    aktiv boolean not null default true,
    erstellt_am timestamp,
    mutiert_am timestamp,
    mutierer integer not null default 0
);

create table faktura (
    nrfaktura integer primary key,
    mandant integer not null default 1,
    nrbehandlung integer not null,
    nrdebitor integer not null,
    rate integer not null default 0,
    betrag numeric(12,2) not null,
    datum timestamp,
    status integer not null default 0,
    aktiv boolean not null default true,
    erstellt_am timestamp,
    mutiert_am timestamp,
    mutierer integer not null default 0
);

create table zahlung (
    nrzahlung integer primary key,
    mandant integer not null default 1,
    nrdebitor integer not null,
    nrfaktura integer not null default 0,
    nrbehandlung integer not null default 0,
    betrag numeric(12,2) not null,
    nrkonto integer not null default 0,
    valuta timestamp,
    vorauszahlung boolean not null default false,
    status integer not null default 0,
    statusdatum timestamp,
    aktiv boolean not null default true,
    erstellt_am timestamp,
    mutiert_am timestamp,
    mutierer integer not null default 0
);

create table kg (
    nrkg integer primary key,
    nrprivat integer not null,
    datum timestamp,
    eintrag text
);

-- Look-up tables of the combo boxes.
create table anrede (nranrede integer primary key, anrede_d varchar(30), aktiv boolean not null default true);
create table titel (nrtitel integer primary key, titel_d varchar(30), aktiv boolean not null default true);
create table sprache (sprachcode varchar(2) primary key, sprachbezeichnung varchar(30), aktiv boolean not null default true);
create table status (nrstatus integer primary key, status varchar(30), aktiv boolean not null default true);
create table geschlecht (nrgeschlecht integer primary key, geschlecht varchar(30), aktiv boolean not null default true);
create table konto (nrkonto integer primary key, konto varchar(60), aktiv boolean not null default true);
create table estyp (
    nrestyp integer primary key,
    estyp varchar(60),
    vs_belegart varchar(2) not null,
    vs_besrid varchar(10) not null,
    vs_teilnehmernummer varchar(12) not null,
    aktiv boolean not null default true
);
create table taxpunkt (nrtaxpunkt integer primary key, bezd varchar(30), aktiv boolean not null default true);
create table ansatz (
    nransatz integer primary key,
    funktionsbezeichnung varchar(60),
    taxpunktwert numeric(10,2) not null,
    aktiv boolean not null default true
);
create table abrtyp (
    nrabrechnungstyp integer primary key,
    bezd varchar(60),
    nransatz integer not null,
    nrtaxpunkt integer not null,
    taxpunktwertfix boolean not null default false,
    ansatzfix boolean not null default false,
    aktiv boolean not null default true
);
create table rgtyp (
    nrrgtyp integer primary key,
    bezd varchar(60),
    nrabrechnungstyp integer not null,
    aktiv boolean not null default true
);
create table rechtext (nrrechnungstext integer primary key, textd text, aktiv boolean not null default true);

-- Tariffs: catalogues with number ranges, groups, positions, packages, Dentotar.
create table tarife (
    nrtarife integer primary key,
    bezeichnung varchar(60),
    nummervon integer,
    nummerbis integer,
    aktiv boolean not null default true
);
create table tarifgrp (
    nrtarifgruppe integer primary key,
    tarifgruppe varchar(80),
    tarifvon integer,
    tarifbis integer,
    aktiv boolean not null default true
);
create table tarif (
    nrtarif integer primary key,
    nrtarifgruppe integer not null default 0,
    sso_nummer integer not null,
    bezd text,
    privattarif numeric(10,2) not null default 0,
    suvatarif numeric(10,2) not null default 0,
    minimaltarif numeric(10,2) not null default 0,
    maximaltarif numeric(10,2) not null default 0,
    taxpunkte_uv_mv_iv numeric(10,2) not null default 0,
    frankenbetrag numeric(10,2) not null default 0,
    aktiv boolean not null default true
);
create table tarpaket (nrpaket integer primary key, paketbezeichnung varchar(80), aktiv boolean not null default true);
create table paketpos (
    nrpaketpos integer primary key,
    nrpaket integer not null,
    nrtarif integer not null,
    aktiv boolean not null default true
);
-- Level 1 rows are chapters, level 3 rows (kapitelleistung 'Lei') are services.
create table dentotar (
    nrdentotar integer primary key,
    level integer not null,
    kapitelleistung varchar(3),
    kapitelnrneu varchar(10),
    leistungnrneu varchar(20),
    leistungd text,
    abrechnungseinheit varchar(5),
    pp_privat numeric(10,2) not null default 0,
    pp_min numeric(10,2) not null default 0,
    pp_max numeric(10,2) not null default 0,
    taxpunkte_uv_mv_iv numeric(10,2) not null default 0,
    frankenbetrag numeric(10,2) not null default 0,
    aktiv boolean not null default true
);

create table plz (plz varchar(10) primary key, ort varchar(60) not null);

-- Column titles of the grids.
create table spaltendata (
    nrspaltendata serial primary key,
    tabelle varchar(60) not null,
    spalte varchar(60) not null,
    titel varchar(60)
);

-- Statements read by clsDB.Get_SQL(n); @nr is bound to the caller's parameter.
create table sqlstatement (nrsql integer primary key, bezeichnung varchar(60), sql text not null);

-- Key counters of clsDB.Get_DBKey(name).
create table dbkey (name varchar(30) primary key, wert integer not null default 0);

-- Reports: the statement of their data and the stored report file.
create table auswertung (
    auswertungnr integer primary key,
    bezeichnung varchar(80),
    sql text,
    design_funktion varchar(30),
    aktiv boolean not null default true
);
create table reportdatei (auswertungnr integer primary key, datei bytea);

create view view_abgeschlossene_behandlungen as
    select b.nrbehandlung, b.nrpatient, p.name, p.vorname, p.ort, b.behandlungsbeginn, b.total,
           b.anzahlraten as raten, b.nrestyp
    from behandlu b join privat p on p.nrprivat = b.nrpatient
    where b.status = 2 and b.aktiv;

-- Invoice data per typ: 1 payment-slip row, 2 treatment and patient, 3 services, 4 service list.
-- Instalments are equal, rounded to 0.05; the odd rest goes on the first one when
-- ungeraterateamstart is set, else on the last.
create function sp_get_fakturadata(behandlungsnr integer, typ integer, betrag numeric default 0,
                                   rate integer default 0) returns refcursor language plpgsql as $$
declare
    c refcursor;
begin
    if typ = 1 then
        open c for
        select a.fakturanr, trunc(a.betrag)::integer as nur_franken,
               to_char((a.betrag - trunc(a.betrag)) * 100, 'FM00') as nur_rappen,
               e.vs_belegart, e.vs_besrid, e.vs_teilnehmernummer,
               ''::text as referenzzeile1, ''::text as referenzzeile2
        from (select b.nrestyp, (select k.wert + 1 from dbkey k where k.name = 'Faktura') as fakturanr,
                     case when sp_get_fakturadata.betrag <> 0 then sp_get_fakturadata.betrag
                          when sp_get_fakturadata.rate < 1 or b.anzahlraten < 1 then b.total
                          when sp_get_fakturadata.rate <> case when b.ungeraterateamstart then 1 else b.anzahlraten end
                              then round(b.total / b.anzahlraten * 20) / 20
                          else b.total - round(b.total / b.anzahlraten * 20) / 20 * (b.anzahlraten - 1) end as betrag
              from behandlu b where b.nrbehandlung = sp_get_fakturadata.behandlungsnr) a
        join estyp e on e.nrestyp = a.nrestyp;
    elsif typ = 2 then
        open c for
        select b.*, p.nranrede, p.name, p.vorname, p.strasse, p.plz, p.ort, p.briefanrede, p.gebdat
        from behandlu b join privat p on p.nrprivat = b.nrpatient
        where b.nrbehandlung = sp_get_fakturadata.behandlungsnr;
    elsif typ = 3 then
        open c for
        select * from leistung l
        where l.nrbehandlung = sp_get_fakturadata.behandlungsnr and l.aktiv
        order by l.datum, l.nrleistung;
    else
        open c for
        select l.datum, l.sso_nummer, l.bezd, l.menge, l.taxpunkte, l.total, p.name as behandler
        from leistung l left join privat p on p.nrprivat = l.nrbehandler
        where l.nrbehandlung = sp_get_fakturadata.behandlungsnr and l.aktiv
        order by l.datum, l.sso_nummer;
    end if;
    return c;
end $$;

-- Rows the program needs.
insert into privat (nrprivat, name, vorname, patient, aktiv, mutierer)
    values (0, '', '', true, false, 0);
insert into behandlu (nrbehandlung, aktiv, taxpunktwert) values (0, false, 3.10);

insert into anrede values (1, 'Herr'), (2, 'Frau');
insert into titel values (0, ''), (1, 'Dr.'), (2, 'Prof.');
insert into sprache values ('D', 'Deutsch'), ('F', 'Französisch'), ('I', 'Italienisch');
insert into status values (1, 'Aktiv'), (2, 'Passiv');
insert into geschlecht values (1, 'männlich'), (2, 'weiblich');
insert into konto values (1, 'Post'), (2, 'Bank'), (3, 'Kasse');
insert into estyp values (1, 'ESR orange', '01', '123456', '01000162');
insert into taxpunkt values (1, 'Privat'), (2, 'SUVA'), (3, 'Minimal'), (4, 'Maximal'), (5, 'Dentotar');
insert into ansatz values (1, 'Privat', 3.10), (2, 'UV/MV/IV', 3.35), (3, 'Dentotar', 1.00);
insert into abrtyp values (1, 'Privat', 1, 1, false, false), (2, 'UV/MV/IV', 2, 2, true, true),
                          (3, 'Dentotar', 3, 5, true, true);
insert into rgtyp values (1, 'Privatrechnung', 1), (2, 'Rechnung UV/MV/IV', 2), (3, 'Rechnung Dentotar', 3);
insert into rechtext values (1, 'Zahlbar innert 30 Tagen.'), (2, 'Zahlbar in Raten gemäss Vereinbarung.');

insert into dbkey values ('Privat', 0), ('Behandlung', 0), ('Leistung', 0), ('Zahlung', 0),
                         ('Firmaap', 0), ('Faktura', 0);

insert into sqlstatement values
(1, 'Arbeitgeber', $$select nrfirma, name1 as firmenname from firma where ag=1 and aktiv=1 order by name1$$),
(2, 'Behandler', $$select nrprivat, concat_ws(' ', name, vorname) as name from privat where behandler=1 and aktiv=1 order by name, vorname$$),
(9, 'Erster Patient', $$select nrprivat from privat where aktiv=1 and patient=1 order by nrprivat limit 1$$),
(10, 'Letzter Patient', $$select nrprivat from privat where aktiv=1 and patient=1 order by nrprivat desc limit 1$$),
(11, 'Nächster Patient', $$select nrprivat from privat where aktiv=1 and patient=1 and nrprivat > @nr order by nrprivat limit 1$$),
(12, 'Vorheriger Patient', $$select nrprivat from privat where aktiv=1 and patient=1 and nrprivat < @nr order by nrprivat desc limit 1$$),
(19, 'Zahlungen', $$select * from zahlung where aktiv=1 and nrdebitor = @nr order by valuta desc, nrzahlung desc$$),
(21, 'Rechnungstexte', $$select * from rechtext where aktiv=1 order by nrrechnungstext$$),
(22, 'Offene Rechnungen', $$select f.nrfaktura, f.datum, f.rate, f.betrag, coalesce(sum(z.betrag), 0) as bezahlt,
  f.betrag - coalesce(sum(z.betrag), 0) as offen
  from faktura f left join zahlung z on z.nrfaktura = f.nrfaktura and z.aktiv=1
  where f.aktiv=1 and f.nrdebitor = @nr
  group by f.nrfaktura having f.betrag > coalesce(sum(z.betrag), 0) order by f.nrfaktura$$),
(24, 'Erste Firma', $$select nrfirma from firma where aktiv=1 order by nrfirma limit 1$$),
(25, 'Letzte Firma', $$select nrfirma from firma where aktiv=1 order by nrfirma desc limit 1$$),
(26, 'Nächste Firma', $$select nrfirma from firma where aktiv=1 and nrfirma > @nr order by nrfirma limit 1$$),
(27, 'Vorherige Firma', $$select nrfirma from firma where aktiv=1 and nrfirma < @nr order by nrfirma desc limit 1$$);
