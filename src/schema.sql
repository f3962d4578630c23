-- Schema of the RessourcenPlaner plug-in (PostgreSQL).
create table t_tp_ogroup (
    autoid serial primary key,
    ogrpname text
);

create table t_tp_items_typ (
    autoid serial primary key,
    typkurz text,
    typlang text,
    personenanzahl integer
);

create table t_tp_items (
    autoid serial primary key,
    ogroupid integer,
    itemname text,
    itemtyp integer,
    preis numeric(12, 2),
    rkv_id text,
    pnr text,
    cruid integer,
    crdat timestamp
);

create table t_tp_items_points (
    autoid serial primary key,
    itemrefid integer,
    pointname text,
    starttime timestamp,
    endtime timestamp,
    status integer,
    bemerkung text,
    telefon text,
    email text,
    sonstiges text,
    zimmer text,
    persanzahl integer,
    persanzahlerw integer,
    persanzahlkinder integer,
    dauertage integer,
    preis text,
    bezahltbei text,
    bezahltum timestamp,
    verpflegung text,
    leistungen text,
    person_pnr text default '',
    person_name text default '',
    person_tel text default '',
    person_email text default '',
    variante integer,
    ausstattung_beamer boolean default false,
    ausstattung_mikrofon boolean default false,
    ausstattung_durchsagen boolean default false,
    dstnrzk text,
    kst text,
    teilnehmer_pnr text default '',
    teilnehmer_firma integer,
    teilnehmer_name text default '',
    teilnehmer_anzahl integer default 0,
    cruid integer,
    crdat timestamp,
    chuid integer,
    chdat timestamp
);

create table t_tp_items_leistung (
    autoid serial primary key,
    itemrefid integer,
    namederleistung text,
    bemerkung text
);

create table t_tp_einstellungen (
    zoomlevel integer,
    zoomfaktorzimmer integer,
    zoomfaktortage integer,
    anzeigemonate integer,
    ankunftszeit timestamp,
    abreisezeit timestamp,
    breitezimmerspalte integer,
    chuid integer,
    chdat timestamp
);

create table t_tp_aufstellungsvarianten (
    autoid serial primary key,
    itemname text
);

create table t_tp_items_varianten (
    item_id integer,
    variante_id integer,
    maxanzahlsitzplaetze integer
);

insert into t_tp_aufstellungsvarianten (itemname)
values ('Variante 1'), ('Variante 2'), ('Variante 3'), ('Variante 4'), ('Variante 5');
