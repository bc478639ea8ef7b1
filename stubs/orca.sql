-- Stand-in for the ORCA receipt system's PostgreSQL database (database "orca"): only the tables
-- and columns this program reads. Dates are 8-digit text (yyyymmdd), as in ORCA.
CREATE TABLE tbl_ptnum (
    ptid     integer PRIMARY KEY,
    ptnum    varchar(20) NOT NULL
);

CREATE TABLE tbl_ptinf (
    ptid       integer PRIMARY KEY,
    kananame   varchar(100),
    name       varchar(100),
    sex        varchar(1),
    birthday   varchar(8),
    home_post  varchar(7),
    home_adrs  varchar(200),
    home_banti varchar(200),
    home_tel1  varchar(15)
);

-- One treatment entry (zainum) of a patient, with up to five treatment codes.
CREATE TABLE tbl_sryact (
    hospnum   integer NOT NULL,
    ptid      integer NOT NULL,
    nyugaikbn varchar(1) NOT NULL,
    sryka     varchar(2) NOT NULL,
    zainum    integer NOT NULL,
    srycd1    varchar(9),
    srycd2    varchar(9),
    srycd3    varchar(9),
    srycd4    varchar(9),
    srycd5    varchar(9)
);

-- A patient's treatment day, naming up to fifteen entries of tbl_sryact.
CREATE TABLE tbl_jyurrk (
    hospnum   integer NOT NULL,
    ptid      integer NOT NULL,
    nyugaikbn varchar(1) NOT NULL,
    sryka     varchar(2) NOT NULL,
    sryymd    varchar(8) NOT NULL,
    zainum1 integer, zainum2 integer, zainum3 integer, zainum4 integer, zainum5 integer,
    zainum6 integer, zainum7 integer, zainum8 integer, zainum9 integer, zainum10 integer,
    zainum11 integer, zainum12 integer, zainum13 integer, zainum14 integer, zainum15 integer
);

-- The code master; the current row of a code has yukoedymd '99999999'.
CREATE TABLE tbl_tensu (
    srycd     varchar(9) NOT NULL,
    name      varchar(200),
    ten       numeric(11, 2),
    yukoedymd varchar(8) NOT NULL
);

-- System management; kanricd '1005' holds the departments (kbncd the code, kanritbl the name
-- in its first 80 bytes).
CREATE TABLE tbl_syskanri (
    kanricd  varchar(4) NOT NULL,
    kbncd    varchar(8) NOT NULL,
    kanritbl varchar(2000)
);
