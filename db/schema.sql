-- DPM2016 database for PostgreSQL 15, standing in for the Microsoft SQL Server the code was written for.
-- Loaded by db/setup.sh as the database owner. Names are unquoted (PostgreSQL folds them to lower case),
-- flags are boolean, money is numeric(12,2), dates are timestamp. Every table has a primary key, so that
-- Npgsql's command builder can write back rows loaded with "select *". Keys the code sets itself
-- (Get_DBKey) are plain integers; keys it never sets are serial.
-- The first column of each table is its key (the code reads Item(0) / Rows(0)(0) as the key).

------------------------------------------------------------------------------------------------------
-- 1. Compatibility objects: the code's T-SQL runs unchanged
--    (db/setup.sh also makes the integer -> boolean cast an assignment cast, so "set aktiv=0" works)
------------------------------------------------------------------------------------------------------

-- getdate(): current date and time
create function getdate() returns timestamp language sql stable as $$ select localtimestamp $$;

-- str(n): like T-SQL STR(n): rounded to no decimals, right-justified in 10 characters
create function str(numeric) returns text language sql immutable strict as $$
    select case when length(round($1)::text) > 10 then repeat('*', 10) else lpad(round($1)::text, 10) end
$$;

-- text + text: string concatenation (name+' '+vorname)
create operator + (leftarg = text, rightarg = text, function = textcat);

-- boolean = integer and boolean <> integer, both orders (aktiv=1, vs=1, absolut=0)
create function bool_eq_int(boolean, integer) returns boolean language sql immutable strict
    as $$ select $1 = ($2 <> 0) $$;
create function bool_ne_int(boolean, integer) returns boolean language sql immutable strict
    as $$ select $1 <> ($2 <> 0) $$;
create function int_eq_bool(integer, boolean) returns boolean language sql immutable strict
    as $$ select ($1 <> 0) = $2 $$;
create function int_ne_bool(integer, boolean) returns boolean language sql immutable strict
    as $$ select ($1 <> 0) <> $2 $$;
create operator = (leftarg = boolean, rightarg = integer, function = bool_eq_int,
    commutator = =, negator = <>, restrict = eqsel, join = eqjoinsel);
create operator <> (leftarg = boolean, rightarg = integer, function = bool_ne_int,
    commutator = <>, negator = =, restrict = neqsel, join = neqjoinsel);
create operator = (leftarg = integer, rightarg = boolean, function = int_eq_bool,
    commutator = =, negator = <>, restrict = eqsel, join = eqjoinsel);
create operator <> (leftarg = integer, rightarg = boolean, function = int_ne_bool,
    commutator = <>, negator = =, restrict = neqsel, join = neqjoinsel);

------------------------------------------------------------------------------------------------------
-- 2. Program settings, users, security, grid column titles
------------------------------------------------------------------------------------------------------

create table optionen (               -- Get_Option(nr) reads wert
    nroption     integer primary key,
    wert         varchar,
    beschreibung varchar
);

create table sqlstatements (          -- Get_SQL(nr); @p1 is the one parameter of a statement
    nrsql        integer primary key,
    sqlstatement text,
    beschreibung varchar
);

create table spaltendaten (           -- column titles of the grids (Tabellenspalte, Generate_SpaltenData)
    id           serial primary key,
    tabelle      varchar,
    spalte       varchar,
    spaltentitel varchar,
    sichtbar     boolean default true,
    reihenfolge  integer
);

create table benutzer (               -- login (frmLogin)
    nrbenutzer   integer primary key,
    name         varchar,
    vorname      varchar,
    login        varchar,
    passwort     varchar,
    aktiv        boolean default true
);

create table sicherheit (             -- form security (option 60020): hide or else disable objekt on formular
    id           serial primary key,
    nrbenutzer   integer,
    formular     varchar,
    objekt       varchar,
    unsichtbar   boolean default false,
    aktiv        boolean default true
);

------------------------------------------------------------------------------------------------------
-- 3. Persons and companies. Address numbers below 50000 are persons (privat), from 50000 companies (firma).
------------------------------------------------------------------------------------------------------

create table privat (                 -- patients and other persons; row nrprivat = 0 is the template
    nrprivat           integer primary key,
    name               varchar default '',
    vorname            varchar default '',
    strasse            varchar default '',
    plz                varchar default '',
    ort                varchar default '',
    telp               varchar default '',
    mail               varchar default '',
    gebdat             timestamp,
    geschlecht         varchar default '',       -- '1' weiblich, '2' männlich (VTX export: 1 = F)
    ahvnr              varchar default '',
    gln                varchar default '',
    zazrecall          integer default 0,        -- recall interval in months
    mail_kommunikation boolean default false,
    garant             boolean default false,    -- may be guarantor of others
    gesvertreter       boolean default false,    -- legal representative
    nrgarant           integer default 0,        -- this patient's guarantor (privat or firma number)
    behandler          boolean default false,    -- treating practitioner (stored statement 2)
    zuweiser           boolean default false,    -- referring practitioner (stored statement 32)
    aktiv              boolean default true,
    gueltigab          timestamp,
    erstellt_am        timestamp,
    mutiert_am         timestamp,
    mutierer           integer
);

create table firma (                  -- companies: insurers (vs), social services (fs), IV (iv), health insurers (kk)
    nrfirma            integer primary key check (nrfirma >= 50000),
    name1              varchar default '',
    name2              varchar default '',
    strasse            varchar default '',
    plz                varchar default '',
    ort                varchar default '',
    telefon            varchar default '',
    mail               varchar default '',
    vs                 boolean default false,
    fs                 boolean default false,
    iv                 boolean default false,
    kk                 boolean default false,
    mail_kommunikation boolean default false,
    aktiv              boolean default true,
    mutiert_am         timestamp,
    mutierer           integer
);

create table firmaap (                -- contact persons of a company
    nrfirmaap          integer primary key,
    nrfirma            integer,
    name               varchar default '',
    vorname            varchar default '',
    telefon            varchar default '',
    mail               varchar default '',
    aktiv              boolean default true
);

------------------------------------------------------------------------------------------------------
-- 4. Treatments (also cost estimates, projects, offers) and their services
------------------------------------------------------------------------------------------------------

-- status: 1 open, 2 closed, 3 invoiced, 4 open estimate, 5 closed estimate, 9 cancelled.
-- Benhandungdetail fills and saves its controls by name (prefix + column), so most columns here
-- are named after a control; the trigger below keeps them free of NULLs, which the code cannot read.
create table behandlu (
    nrbehandlung            integer primary key,
    nrpatient               integer,
    status                  integer default 1,
    aktiv                   boolean default true,
    behandlungsbeginn       timestamp default current_date,
    behandlungsende         timestamp,
    behandlungsgrund        varchar default '',
    projekt                 varchar default '',
    diagnose                varchar default '',
    gln_liste               varchar default '',
    kostengutsprache_nummer varchar default '',
    datum_kostengutsprache  timestamp,
    fallnummer              varchar default '',
    unfalldatum             timestamp,
    unserereferenz          varchar default '',
    ansprechpartner         varchar default '',
    rechnungsbemerkung      text default '',
    suchefirma              varchar default '',
    sucheprivat             varchar default '',
    empfaenger              text default '',          -- address block of a different invoice recipient
    nrestyp                 integer default 0,
    nrbehandler             integer default 0,
    nrzuweiser              integer default 0,
    nrgesetz                integer default 0,
    verguetungsart          integer default 0,
    nrverguetungsart        integer default 0,
    nrgarant                integer default 0,
    nransprechpartner       integer default 0,
    nrtaxpunkt              integer default 0,
    nransatz                integer default 0,
    nrabrechnungstyp        integer default 0,
    nrrgtyp                 integer default 0,
    rgtext                  integer default 0,
    nrbehandlungsart        integer default 0,
    taxpunktwert            numeric(12,2) default 0,
    rabatt                  numeric(12,2) default 0,  -- discount in percent
    rabattgesamt            boolean default false,
    anzahlraten             numeric(12,2) default 0,
    ratenzuschlag           numeric(12,2) default 0,
    ungeraterateamstart     boolean default false,
    ohnemwst                boolean default false,
    mitdatum                boolean default false,
    andrucken_taxpunkte     boolean default false,
    total                   numeric(12,2) default 0,
    vorauszahlungen         numeric(12,2) default 0,
    ratenzuschlat           numeric(12,2) default 0,
    behandlungstotal        numeric(12,2) default 0,
    kvtotal                 numeric(12,2) default 0,
    rgdatum                 timestamp,
    rgstellung              timestamp,
    erstellt_am             timestamp,
    mutiert_am              timestamp,
    mutierer                integer
);

create function behandlu_ohne_null() returns trigger language plpgsql as $$
begin
    new.status := coalesce(new.status, 1);
    new.aktiv := coalesce(new.aktiv, true);
    new.behandlungsbeginn := coalesce(new.behandlungsbeginn, current_date);
    new.behandlungsgrund := coalesce(new.behandlungsgrund, '');
    new.projekt := coalesce(new.projekt, '');
    new.diagnose := coalesce(new.diagnose, '');
    new.gln_liste := coalesce(new.gln_liste, '');
    new.kostengutsprache_nummer := coalesce(new.kostengutsprache_nummer, '');
    new.fallnummer := coalesce(new.fallnummer, '');
    new.unserereferenz := coalesce(new.unserereferenz, '');
    new.ansprechpartner := coalesce(new.ansprechpartner, '');
    new.rechnungsbemerkung := coalesce(new.rechnungsbemerkung, '');
    new.suchefirma := coalesce(new.suchefirma, '');
    new.sucheprivat := coalesce(new.sucheprivat, '');
    new.empfaenger := coalesce(new.empfaenger, '');
    new.nrestyp := coalesce(new.nrestyp, 0);
    new.nrbehandler := coalesce(new.nrbehandler, 0);
    new.nrzuweiser := coalesce(new.nrzuweiser, 0);
    new.nrgesetz := coalesce(new.nrgesetz, 0);
    new.verguetungsart := coalesce(new.verguetungsart, 0);
    new.nrverguetungsart := coalesce(new.nrverguetungsart, 0);
    new.nrgarant := coalesce(new.nrgarant, 0);
    new.nransprechpartner := coalesce(new.nransprechpartner, 0);
    new.nrtaxpunkt := coalesce(new.nrtaxpunkt, 0);
    new.nransatz := coalesce(new.nransatz, 0);
    new.nrabrechnungstyp := coalesce(new.nrabrechnungstyp, 0);
    new.nrrgtyp := coalesce(new.nrrgtyp, 0);
    new.rgtext := coalesce(new.rgtext, 0);
    new.nrbehandlungsart := coalesce(new.nrbehandlungsart, 0);
    new.taxpunktwert := coalesce(new.taxpunktwert, 0);
    new.rabatt := coalesce(new.rabatt, 0);
    new.rabattgesamt := coalesce(new.rabattgesamt, false);
    new.anzahlraten := coalesce(new.anzahlraten, 0);
    new.ratenzuschlag := coalesce(new.ratenzuschlag, 0);
    new.ungeraterateamstart := coalesce(new.ungeraterateamstart, false);
    new.ohnemwst := coalesce(new.ohnemwst, false);
    new.mitdatum := coalesce(new.mitdatum, false);
    new.andrucken_taxpunkte := coalesce(new.andrucken_taxpunkte, false);
    new.total := coalesce(new.total, 0);
    new.vorauszahlungen := coalesce(new.vorauszahlungen, 0);
    new.ratenzuschlat := coalesce(new.ratenzuschlat, 0);
    new.behandlungstotal := coalesce(new.behandlungstotal, 0);
    new.kvtotal := coalesce(new.kvtotal, 0);
    return new;
end $$;

create trigger behandlu_ohne_null before insert or update on behandlu
    for each row execute function behandlu_ohne_null();

create table leistung (               -- services of a treatment
    nrleistung         serial primary key,
    nrbehandlung       integer,
    sso_nummer         varchar default '',       -- tariff position (dentotar.leistungnrneu)
    leistungnrneu      varchar default '',
    bezeichnung        varchar default '',
    menge              numeric(12,2) default 1,
    taxpunkte          numeric(12,2) default 0,
    frankenprotaxpunkt numeric(12,2) default 0,
    total              numeric(12,2) default 0,
    absolut            boolean default false,    -- fixed amount, not recalculated
    rabatt             boolean default false,    -- may be discounted
    datum              timestamp,
    nrbehandler        integer default 0,
    ergaenzung         varchar default '',
    aktiv              boolean default true,
    erstellt_am        timestamp,
    mutiert_am         timestamp,
    mutierer           integer
);

create table behandlungsdateien (     -- files attached to a treatment
    id                 serial primary key,
    nrbehandlung       integer,
    dateiverweis       varchar,
    mutierer           integer
);

------------------------------------------------------------------------------------------------------
-- 5. Invoices, debtors, payments, reminders, advance payments
------------------------------------------------------------------------------------------------------

create table faktura (                -- one row per invoice (instalment); status 9 = cancelled
    nrfaktura          integer primary key,
    nrhauptfaktura     integer,
    nrbehandlung       integer,
    nrpatient          integer,
    datum              timestamp,
    betrag             numeric(12,2) default 0,
    rate               integer default 1,
    status             integer default 0,
    aktiv              boolean default true,
    erstellt_am        timestamp,
    mutiert_am         timestamp,
    mutierer           integer
);

create table debitor (
    nrdebitor          serial primary key,
    nrfaktura          integer,
    nrpatient          integer,
    betrag             numeric(12,2) default 0,
    datum              timestamp,
    status             integer default 0,
    aktiv              boolean default true,
    mutiert_am         timestamp
);

create table zahlung (
    nrzahlung          serial primary key,
    nrfaktura          integer,
    nrbehandlung       integer,
    datum              timestamp,
    betrag             numeric(12,2) default 0,
    vorauszahlung      boolean default false,
    status             integer default 0,
    aktiv              boolean default true,
    erstellt_am        timestamp,
    mutiert_am         timestamp,
    mutierer           integer
);

create table mahnung (                -- one row per printed reminder
    id                 serial primary key,
    nrfaktura          integer,
    mahnstufe          integer,
    datum              timestamp default localtimestamp,
    aktiv              boolean default true,
    mutierer           integer
);

create table akonto (                 -- advance payments; nrfaktura 0 = not invoiced yet
    id                 serial primary key,
    nrbehandlung       integer,
    nrfaktura          integer default 0,
    erstellt_am        timestamp,
    mutiert_am         timestamp,
    mutierer           integer,
    betrag             numeric(12,2) default 0,
    status             integer default 0,
    aktiv              boolean default true
);

------------------------------------------------------------------------------------------------------
-- 6. Documents, recall, journal
------------------------------------------------------------------------------------------------------

create table dms_dokument (
    nrdokument         serial primary key,
    nrpatient          integer,
    nrbehandlung       integer,
    nrfaktura          integer,
    akontoid           integer,
    titel              varchar default '',
    dateiname          varchar default '',
    erstellt_am        timestamp,
    mutierer           integer,
    aktiv              boolean default true
);

create table dms_settings (           -- column 2 (wert) is read as a directory; row 6 = preview folder
    nreintrag          integer primary key,
    bezeichnung        varchar,
    wert               varchar
);

create table recall (
    id                 serial primary key,
    nrpatient          integer,
    datum              timestamp,
    nrbehandler        integer,
    bemerkung          varchar default '',
    erledigt           boolean default false,
    aktiv              boolean default true
);

create table krankengeschichte (      -- journal
    id                 serial primary key,
    nrpatient          integer,
    datum              timestamp default localtimestamp,
    eintrag            text,
    mutierer           integer
);

------------------------------------------------------------------------------------------------------
-- 7. Reports and mail texts
------------------------------------------------------------------------------------------------------

create table auswertung (             -- sqlstatement is the report's data; the caller appends a where fragment
    auswertungnr             integer primary key,
    bezeichnung              varchar,
    dateiname                varchar,
    sqlstatement             text,
    folge_report             integer default 0,      -- report printed after this one (0 = none)
    folgereport_sep_druckjob boolean default false,
    aktiv                    boolean default true
);

create table mailtexte (
    nrmailtext         integer primary key,
    bezeichnung        varchar,
    betreff            varchar,
    text               text
);

------------------------------------------------------------------------------------------------------
-- 8. Lookup tables
------------------------------------------------------------------------------------------------------

create table estyp (                  -- kind of document: invoice or estimate, with its report
    nrestyp                  integer primary key,
    estyp                    varchar,
    default_rgtyp            integer,
    default_bei_kv           boolean default false,
    default_bei_rg           boolean default false,
    default_bei_kv_dentotar  boolean default false,
    default_bei_rg_dentotar  boolean default false,
    reportnr                 integer,               -- auswertung printed for this kind (Get_ReportNr)
    aktiv                    boolean default true
);

create table rgtyp (                  -- invoice type, presets the billing type
    nrrgtyp            integer primary key,
    bezd               varchar,
    nrabrechnungstyp   integer,
    aktiv              boolean default true
);

create table abrtyp (                 -- billing type; names starting with "Dentotar" recalculate from the tariff
    nrabrechnungstyp   integer primary key,
    bezd               varchar,
    mit_datum          boolean default false,
    nransatz           integer,
    nrtaxpunkt         integer,
    taxpunktwertfix    boolean default false,
    ansatzfix          boolean default false,
    aktiv              boolean default true
);

create view abrtyp_bh as select * from abrtyp;

create table ansatz (                 -- rate: point value in francs
    nransatz             integer primary key,
    funktionsbezeichnung varchar,
    taxpunktwert         numeric(12,2)
);

create table taxpunkt (               -- point scheme; numbers as Globals.Taxpunkttyp (1 Minimal, 2 Privat, 3 Suva, 4 Dentotar)
    nrtaxpunkt         integer primary key,
    bezd               varchar,
    taxpunktwert       numeric(12,2)
);

create table gesetz (
    nrgesetz           integer primary key,
    gesetz             varchar,
    standard           boolean default false
);

create table behandlungsart (
    nrbehandlungsart   integer primary key,
    behandlungsart     varchar
);

create table verguetungsart (
    nreintrag          integer primary key,
    verguetungsart     varchar,
    aktiv              boolean default true
);

create table rechtext (
    nrrechnungstext    integer primary key,
    textd              varchar
);

create table dentotar (               -- tariff positions; points per scheme
    leistungnrneu      varchar primary key,
    bezeichnung        varchar,
    taxpunkte          numeric(12,2),
    pp_min             numeric(12,2),
    pp_max             numeric(12,2),
    pp_privat          numeric(12,2),
    taxpunkte_uv_mv_iv numeric(12,2),
    rabatt             boolean default false
);

------------------------------------------------------------------------------------------------------
-- 9. Views and the address function
------------------------------------------------------------------------------------------------------

-- Services with the discount flag of their tariff position (project billing reads rabatt here).
create view view_leistungen as
select l.nrleistung, l.nrbehandlung, l.sso_nummer, l.leistungnrneu, l.bezeichnung, l.menge,
       l.taxpunkte, l.frankenprotaxpunkt, l.total, l.absolut,
       coalesce(d.rabatt, l.rabatt, false) as rabatt,
       l.datum, l.nrbehandler, l.ergaenzung, l.aktiv
from leistung l
left join dentotar d on d.leistungnrneu = l.sso_nummer;

-- Open invoices: active, not cancelled, not fully paid, 3rd (last) reminder not printed. mahnstufe is the reminder due next
-- (highest printed level + 1, so 1 when none was printed); letzte_mahnstufe the highest printed.
create view view_offene_mahnungen as
select f.nrfaktura, f.nrhauptfaktura, f.nrbehandlung, f.nrpatient,
       p.name, p.vorname, p.strasse, p.plz, p.ort,
       f.datum, f.betrag, coalesce(z.bezahlt, 0) as bezahlt,
       coalesce(m.letzte_mahnstufe, 0) + 1 as mahnstufe,
       coalesce(m.letzte_mahnstufe, 0) as letzte_mahnstufe,
       m.letzte_mahnung
from faktura f
left join privat p on p.nrprivat = f.nrpatient
left join (select nrfaktura, sum(betrag) as bezahlt
           from zahlung where aktiv and status <> 9 group by nrfaktura) z on z.nrfaktura = f.nrfaktura
left join (select nrfaktura, max(mahnstufe) as letzte_mahnstufe, max(datum) as letzte_mahnung
           from mahnung where aktiv group by nrfaktura) m on m.nrfaktura = f.nrfaktura
where f.aktiv and f.status <> 9 and coalesce(z.bezahlt, 0) < f.betrag and coalesce(m.letzte_mahnstufe, 0) < 3;

-- Data of the invoice / estimate / offer reports: one row per active service of a treatment,
-- with the patient and the treatment total. The report form appends " where nrbehandlung = <n>".
create view view_rechnung as
select b.nrbehandlung, b.nrpatient, b.status, p.name, p.vorname, p.strasse, p.plz, p.ort, p.gebdat,
       b.behandlungsbeginn, b.behandlungsende, b.behandlungsgrund, b.empfaenger, b.rechnungsbemerkung,
       b.anzahlraten, b.rabatt, b.total,
       l.datum, l.sso_nummer, l.bezeichnung, l.menge, l.taxpunkte, l.frankenprotaxpunkt,
       l.total as betrag
from behandlu b
join privat p on p.nrprivat = b.nrpatient
left join leistung l on l.nrbehandlung = b.nrbehandlung and l.aktiv;

-- Address block of a person (nr < 50000) or a company; the second argument is not used.
create schema dbo;
create function dbo.get_adresse_firmaprivat(nr integer, art integer) returns text language sql stable as $$
    select case when nr < 50000 then
        (select concat_ws(E'\n', trim(vorname || ' ' || name), strasse, trim(plz || ' ' || ort))
         from privat where nrprivat = nr)
    else
        (select concat_ws(E'\n', name1, nullif(name2, ''), strasse, trim(plz || ' ' || ort))
         from firma where nrfirma = nr)
    end
$$;

------------------------------------------------------------------------------------------------------
-- 10. Reference rows
------------------------------------------------------------------------------------------------------

insert into optionen (nroption, wert, beschreibung) values
    (8000,   'False',   'Projektabrechnung: Garant/Amt ausblenden'),
    (9100,   'False',   'Gültig-bis ausblenden'),
    (9101,   '',        'Abschluss-Menü: auszublendende Einträge (Indizes mit ; getrennt)'),
    (9102,   'True',    'Recall nach Abschluss anzeigen'),
    (9103,   '',        'Menütext Abschluss und Sofortrechnung'),
    (9104,   '',        'Menütext Abschluss und Sofortrechnung als PDF'),
    (9105,   '',        'Menütext Abschluss und Sofortrechnung als Mail'),
    (9106,   '',        'Menütext Abschluss und verbuchen ohne RG/Quittung'),
    (9805,   'Outlook', 'Name des Mailprogramms (Menütexte)'),
    (9998,   '/tmp/',   'VTX: Verzeichnis für <PatientNr>.ini'),  -- ends in /: Mono reads the \ before the file name in the program call as an escape
    (9999,   'stubs/vtx_bildprogramm.sh', 'VTX: Bildprogramm (leer = keine VTX-Schaltflächen)'),
    (10000,  'False',   'Rabatt nur auf nicht absolute Leistungen'),
    (40000,  'False',   'Projektabrechnung (Kunden, Projekte)'),
    (40001,  'False',   'Auftragsmanagement'),
    (60020,  'False',   'Formular-Sicherheit'),
    (70010,  'False',   'Lagerbestand'),
    (100000, 'False',   'Mobile-Menü anzeigen');

insert into sqlstatements (nrsql, sqlstatement, beschreibung) values
    (2,  'select nrprivat, name+'' ''+vorname as name from privat where behandler=1 and aktiv=1 order by name',
         'Behandler'),
    (10, 'select nrprivat from privat where nrprivat>0 and name<>'''' order by name desc, vorname desc, ort desc, nrprivat desc limit 1',
         'Letzter Patient nach Name'),
    (21, 'select nrrechnungstext, textd from rechtext order by nrrechnungstext',
         'Rechnungstexte'),
    (29, 'select count(*) from zahlung z join faktura f on f.nrfaktura=z.nrfaktura where z.aktiv=true and z.status<>9 and f.nrbehandlung=@p1',
         'Zahlungen einer Behandlung'),
    (32, 'select nrprivat, name+'' ''+vorname as name from privat where zuweiser=1 and aktiv=1 order by name',
         'Zuweiser'),
    (33, 'select nrgesetz, gesetz from gesetz order by nrgesetz',
         'Gesetze');

insert into benutzer (nrbenutzer, name, vorname, login, passwort, aktiv) values
    (1, 'Administrator', '', 'admin', 'admin', true);

-- Row 0 is the template for new patients; 1 is the practitioner; then demo patients.
insert into privat (nrprivat, name, vorname, strasse, plz, ort, telp, mail, gebdat, geschlecht, ahvnr, gln,
                    zazrecall, mail_kommunikation, garant, gesvertreter, behandler, zuweiser, aktiv,
                    gueltigab, erstellt_am, mutiert_am, mutierer) values
    (0, '', '', '', '', '', '', '', null, '', '', '', 0, false, false, false, false, false, true,
        null, '2024-01-01', '2024-01-01', 1),
    (1, 'Muster', 'Anna', 'Bahnhofstrasse 1', '8001', 'Zürich', '044 211 11 11', 'praxis@example.ch',
        '1975-03-12', '1', '756.1111.1111.11', '7601000000001', 0, true, false, false, true, true, true,
        '2024-01-01', '2024-01-01', '2024-01-01', 1),
    (2, 'Meier', 'Hans', 'Seestrasse 12', '8002', 'Zürich', '044 222 22 22', 'hans.meier@example.ch',
        '1960-07-01', '2', '756.2222.2222.22', '', 6, false, true, false, false, false, true,
        '2024-01-01', '2024-01-01', '2024-01-01', 1),
    (3, 'O''Neill', 'Mary', 'Rue du Lac 3', '1200', 'Genève', '022 333 33 33', 'mary.oneill@example.ch',
        '1985-11-23', '1', '756.3333.3333.33', '', 12, true, false, false, false, false, true,
        '2024-01-01', '2024-01-01', '2024-01-01', 1),
    (4, 'Keller', 'Peter', 'Dorfweg 4', '3000', 'Bern', '031 444 44 44', '',
        '1972-02-14', '2', '756.4444.4444.44', '', 6, false, false, true, false, false, true,
        '2024-01-01', '2024-01-01', '2024-01-01', 1),
    (5, 'Brunner', 'Lisa', 'Hauptgasse 5', '4000', 'Basel', '061 555 55 55', 'lisa.brunner@example.ch',
        '2012-09-30', '1', '756.5555.5555.55', '', 6, true, false, false, false, false, true,
        '2024-01-01', '2024-01-01', '2024-01-01', 1);
update privat set nrgarant = 4 where nrprivat = 5;   -- Lisa Brunner's legal representative

insert into firma (nrfirma, name1, name2, strasse, plz, ort, telefon, mail, vs, fs, iv, kk, mail_kommunikation, aktiv) values
    (50000, 'SUVA', 'Schweizerische Unfallversicherungsanstalt', 'Fluhmattstrasse 1', '6002', 'Luzern',
            '041 419 51 11', 'info@example.ch', true, false, false, false, false, true),
    (50001, 'Gesundheitskasse AG', '', 'Kassenweg 10', '8400', 'Winterthur',
            '052 100 10 10', 'leistungen@example.ch', false, false, false, true, true, true);

insert into firmaap (nrfirmaap, nrfirma, name, vorname, telefon, mail, aktiv) values
    (1, 50000, 'Schmid', 'Claudia', '041 419 52 22', 'c.schmid@example.ch', true);

insert into estyp (nrestyp, estyp, default_rgtyp, default_bei_kv, default_bei_rg,
                   default_bei_kv_dentotar, default_bei_rg_dentotar, reportnr, aktiv) values
    (1, 'Rechnung',          1, false, true,  false, true,  1, true),
    (2, 'Kostenvoranschlag', 1, true,  false, true,  false, 5, true);

insert into ansatz (nransatz, funktionsbezeichnung, taxpunktwert) values
    (1, 'Privat',   1.00),
    (2, 'UV/MV/IV', 3.10);

insert into taxpunkt (nrtaxpunkt, bezd, taxpunktwert) values
    (1, 'Minimal',  1.00),
    (2, 'Privat',   1.00),
    (3, 'UV/MV/IV', 3.10),
    (4, 'Dentotar', 3.10);

insert into abrtyp (nrabrechnungstyp, bezd, mit_datum, nransatz, nrtaxpunkt, taxpunktwertfix, ansatzfix, aktiv) values
    (1, 'Dentotar Privat',   false, 1, 2, false, false, true),
    (2, 'Dentotar UV/MV/IV', true,  2, 3, true,  true,  true);

insert into rgtyp (nrrgtyp, bezd, nrabrechnungstyp, aktiv) values
    (1, 'Privatrechnung',    1, true),
    (2, 'UV/MV/IV-Rechnung', 2, true);

insert into gesetz (nrgesetz, gesetz, standard) values
    (1, 'Privat', true),
    (2, 'UVG',    false),
    (3, 'IVG',    false),
    (4, 'KVG',    false);

insert into behandlungsart (nrbehandlungsart, behandlungsart) values
    (1, 'Krankheit'),
    (2, 'Unfall'),
    (3, 'Prophylaxe');

insert into verguetungsart (nreintrag, verguetungsart, aktiv) values
    (1, 'Tiers garant', true),
    (2, 'Tiers payant', true);

insert into rechtext (nrrechnungstext, textd) values
    (1, 'Zahlbar innert 30 Tagen netto.'),
    (2, 'Zahlbar in Raten gemäss Vereinbarung.');

insert into dentotar (leistungnrneu, bezeichnung, taxpunkte, pp_min, pp_max, pp_privat, taxpunkte_uv_mv_iv, rabatt) values
    ('1010', 'Beratung, je 5 Minuten',            10.00,  9.00, 12.00, 11.00, 10.00, false),
    ('4010', 'Untersuchung',                      25.00, 22.00, 30.00, 28.00, 25.00, true),
    ('4020', 'Röntgenbild, Einzelaufnahme',       12.00, 11.00, 15.00, 14.00, 12.00, true),
    ('4100', 'Zahnsteinentfernung, je 5 Minuten', 14.00, 12.00, 17.00, 16.00, 14.00, true),
    ('4220', 'Füllung, einflächig',               55.00, 50.00, 66.00, 60.00, 55.00, true),
    ('9010', 'Material',                           5.00,  4.50,  6.00,  5.50,  5.00, true);

insert into dms_settings (nreintrag, bezeichnung, wert) values
    (6, 'Vorschau-Verzeichnis', 'Demo/Vorschau');

-- Reports. 1 invoice (followed by 2), 5 estimate, 9999 cover for a different recipient,
-- 11-13 reminders, 21-23 offer / order confirmation / delivery note, 100 an evaluation.
insert into auswertung (auswertungnr, bezeichnung, dateiname, sqlstatement, folge_report, folgereport_sep_druckjob, aktiv) values
    (1,    'Rechnung',             'Rechnung.frx',             'select * from view_rechnung', 2, false, true),
    (2,    'Einzahlungsschein',    'Einzahlungsschein.frx',
           'select * from (select b.nrbehandlung, p.name, p.vorname, p.strasse, p.plz, p.ort, b.total from behandlu b join privat p on p.nrprivat = b.nrpatient) r',
           0, false, true),
    (5,    'Kostenvoranschlag',    'Kostenvoranschlag.frx',    'select * from view_rechnung', 0, false, true),
    (11,   '1. Mahnung',           'Mahnung1.frx',             'select * from view_offene_mahnungen', 0, false, true),
    (12,   '2. Mahnung',           'Mahnung2.frx',             'select * from view_offene_mahnungen', 0, false, true),
    (13,   '3. Mahnung',           'Mahnung3.frx',             'select * from view_offene_mahnungen', 0, false, true),
    (21,   'Offerte',              'Offerte.frx',              'select * from view_rechnung', 0, false, true),
    (22,   'Auftragsbestätigung',  'Auftragsbestaetigung.frx', 'select * from view_rechnung', 0, false, true),
    (23,   'Lieferschein',         'Lieferschein.frx',         'select * from view_rechnung', 0, false, true),
    (100,  'Patientenliste',       'Patientenliste.frx',
           'select * from (select nrprivat, name, vorname, plz, ort from privat where nrprivat > 0 and aktiv order by name, vorname) r',
           0, false, true),
    (9999, 'Rechnungsempfänger',   'Rechnungsempfaenger.frx',
           'select * from (select b.nrbehandlung, b.empfaenger, p.name, p.vorname, b.total from behandlu b join privat p on p.nrprivat = b.nrpatient) r',
           0, false, true);

insert into mailtexte (nrmailtext, bezeichnung, betreff, text) values
    (1, 'Rechnung',            'Ihre Rechnung',            'Guten Tag' || E'\n\n' || 'Im Anhang erhalten Sie unsere Rechnung.' || E'\n\n' || 'Freundliche Grüsse'),
    (2, 'Mahnung',             'Zahlungserinnerung',       'Guten Tag' || E'\n\n' || 'Unsere Rechnung im Anhang ist noch offen. Wir bitten um Begleichung.' || E'\n\n' || 'Freundliche Grüsse'),
    (3, 'Kostenvoranschlag',   'Ihr Kostenvoranschlag',    'Guten Tag' || E'\n\n' || 'Im Anhang erhalten Sie unseren Kostenvoranschlag.' || E'\n\n' || 'Freundliche Grüsse'),
    (4, 'Auftragsbestätigung', 'Ihre Auftragsbestätigung', 'Guten Tag' || E'\n\n' || 'Im Anhang erhalten Sie unsere Auftragsbestätigung.' || E'\n\n' || 'Freundliche Grüsse'),
    (5, 'Lieferschein',        'Ihr Lieferschein',         'Guten Tag' || E'\n\n' || 'Im Anhang erhalten Sie den Lieferschein.' || E'\n\n' || 'Freundliche Grüsse');

-- Column titles of the patient window's tabs Finanzen, Recall, Journal and Dokumente.
insert into spaltendaten (tabelle, spalte, spaltentitel, sichtbar, reihenfolge) values
    ('Faktura',           'nrfaktura',     'Rechnung',     true,  1),
    ('Faktura',           'nrbehandlung',  'Behandlung',   true,  2),
    ('Faktura',           'datum',         'Datum',        true,  3),
    ('Faktura',           'betrag',        'Betrag',       true,  4),
    ('Faktura',           'status',        'Status',       true,  5),
    ('Zahlung',           'nrzahlung',     'Zahlung',      false, 1),
    ('Zahlung',           'nrfaktura',     'Rechnung',     true,  2),
    ('Zahlung',           'datum',         'Datum',        true,  3),
    ('Zahlung',           'betrag',        'Betrag',       true,  4),
    ('Zahlung',           'vorauszahlung', 'Vorauszahlung', true, 5),
    ('Recall',            'id',            'Nr.',          false, 1),
    ('Recall',            'datum',         'Recall-Datum', true,  2),
    ('Recall',            'behandler',     'Behandler',    true,  3),
    ('Recall',            'bemerkung',     'Bemerkung',    true,  4),
    ('Recall',            'erledigt',      'Erledigt',     true,  5),
    ('Krankengeschichte', 'id',            'Nr.',          false, 1),
    ('Krankengeschichte', 'datum',         'Datum',        true,  2),
    ('Krankengeschichte', 'eintrag',       'Eintrag',      true,  3),
    ('Krankengeschichte', 'benutzer',      'Benutzer',     true,  4),
    ('dms_dokument',      'nrdokument',    'Nr.',          false, 1),
    ('dms_dokument',      'titel',         'Titel',        true,  2),
    ('dms_dokument',      'dateiname',     'Datei',        true,  3),
    ('dms_dokument',      'erstellt_am',   'Erstellt am',  true,  4);

-- "select top 1 * from akonto order by erstellt_am desc" (new advance payment) means the newest row; SQL Server
-- sorts a NULL last there, PostgreSQL first, so an advance payment always gets its creation time.
alter table akonto alter column erstellt_am set default now();

-- Invoice type "Dentotar": choosing it presets the Dentotar report types (estyp default_bei_.._dentotar)
-- and the standard law (Benhandungdetail cbboxNRRGtyp).
insert into rgtyp (nrrgtyp, bezd, nrabrechnungstyp, aktiv) values (3, 'Dentotar', 1, true);

-- Printer of each report, set from a printer profile (frmAuswertungen.Change_Profile); '' = default printer.
alter table auswertung add column drucker varchar default '';

-- Bank account(s) for the invoices (Programm-Einstellungen, tab Konto).
create table konto (
    nrkonto            integer primary key,
    bezeichnung        varchar,
    bank               varchar,
    iban               varchar,
    aktiv              boolean default true
);
insert into konto (nrkonto, bezeichnung, bank, iban, aktiv) values
    (1, 'Praxiskonto', 'Zürcher Bank', 'CH93 0076 2011 6238 5295 7', true);

