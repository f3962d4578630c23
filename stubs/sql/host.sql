-- Stand-in for the host program's SQL side on PostgreSQL: the T-SQL helpers that the plug-in's SQL
-- needs, the host's own tables that it reads (register, properties, persons, firms, PM events),
-- and a few sample rows for the example host.
create function getdate() returns timestamp language sql stable as $$ select localtimestamp $$;

create function isnull(anyelement, anyelement) returns anyelement language sql immutable as $$ select coalesce($1, $2) $$;

create function text_plus(text, text) returns text language sql immutable strict as $$ select $1 || $2 $$;
create operator + (leftarg = text, rightarg = text, function = text_plus);

-- CONVERT(datetime, x, style): a datetime stays as it is; text is read day first (styles 103, 104).
create function convert_datetime(timestamp, integer) returns timestamp language sql immutable as $$ select $1 $$;
create function convert_datetime(text, integer) returns timestamp language sql immutable as
$$ select to_timestamp($1, 'DD.MM.YYYY HH24:MI:SS')::timestamp $$;

-- CONVERT(nvarchar, datetime, 104): dd.mm.yyyy
create function convert_nvarchar(timestamp, integer) returns text language sql immutable as $$ select to_char($1, 'DD.MM.YYYY') $$;

create function convert_bit(integer) returns boolean language sql immutable as $$ select $1 <> 0 $$;

create table qrr_raum (rkv_id text primary key, tuersnr text);
create table t_liegenschaft (liegid text primary key, wirtschaftskoerper text, strasse text, hausnr text);
create table t_fms_person (pnr text primary key, name text, hauptnrbez text, klappe text, email text);
create table t_firmen (id integer primary key, name text);
create table t_pm_event (autoid serial primary key, source text, eventtype text, objectkey integer, appointmentid integer,
                         cruid integer, crdat timestamp);

insert into t_liegenschaft values
    ('100001', 'Verwaltung Nord', 'Hauptstraße', '1'),
    ('100002', 'Schulungszentrum', 'Parkweg', '12');
insert into qrr_raum values
    ('100001-E-001', 'E.001'), ('100001-E-002', 'E.002'), ('100001-1-101', '1.101'),
    ('100002-E-010', 'E.010'), ('100002-1-110', '1.110');
insert into t_fms_person values
    ('P1001', 'Berger Anna', '+43 1 4000', '101', 'anna.berger@example.org'),
    ('P1002', 'Huber Markus', '+43 1 4000', '202', 'markus.huber@example.org'),
    ('P1003', 'Wagner Eva', '+43 1 4000', '303', 'eva.wagner@example.org');
insert into t_firmen values (1, 'Alpen Catering GmbH'), (2, 'Donau Technik KG');

insert into t_tp_items_typ (typkurz, typlang, personenanzahl) values ('EZ', 'Einzelzimmer', 1), ('DZ', 'Doppelzimmer', 2),
    ('SR', 'Seminarraum', 20);
insert into t_tp_ogroup (ogrpname) values ('Gästehaus'), ('Seminarräume');
insert into t_tp_items (ogroupid, itemname, itemtyp, preis, rkv_id) values
    (1, 'Zimmer 1', 1, 45, '100001-E-001'), (1, 'Zimmer 2', 2, 70, ''), (1, 'Zimmer 3', 2, 70, null),
    (2, 'Seminar A', 3, 300, '100002-E-010');
insert into t_tp_items_leistung (itemrefid, namederleistung) values (1, 'Parkplatz'), (1, 'Sauna'), (2, 'Parkplatz');
insert into t_tp_items_varianten values (4, 1, 20), (4, 3, 12);
insert into t_tp_items_points (itemrefid, pointname, starttime, endtime, status, persanzahl, persanzahlerw, persanzahlkinder,
                               dauertage, preis, verpflegung, leistungen, cruid, crdat) values
    (1, 'Familie Maier', current_date - 1 + time '15:00', current_date + 2 + time '09:00', 2, 3, 2, 1, 3, '135', 'Frueh', '1;', 1, now()),
    (2, 'Herr Novak', current_date + 3 + time '15:00', current_date + 5 + time '09:00', 3, 1, 1, 0, 2, '140', 'HP', '', 1, now());
