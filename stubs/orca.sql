-- Stand-in for the ORCA server's database: only the tables and columns that frmMain's SQL uses.
-- No rows: users and tests insert their own.
CREATE TABLE tbl_inputcd (
    inputcd     varchar(20),
    srycd       varchar(9)
);
CREATE TABLE tbl_tensu (
    srycd       varchar(9),
    yukostymd   varchar(8),
    yukoedymd   varchar(8),
    name        varchar(200),
    kananame    varchar(200),
    taniname    varchar(20),
    ten         numeric(11,2),
    ykzkbn      integer,
    yakkakjncd  varchar(12)
);
CREATE TABLE tbl_genericname (
    yakkakjncd  varchar(9),
    genericname varchar(200)
);
CREATE TABLE tbl_tensuplus (
    srycd       varchar(9),
    yukostymd   varchar(8),
    yukoedymd   varchar(8),
    ipnkisaikbn char(1)
);
