-- database_1_2.mdb (Global_Var.strConn): every table of stockMN at version 1.3, made by the build with sqlite3.
-- COLLATE NOCASE gives Access's case-insensitive text; the bai_nee amounts are numbers because the code adds them.
CREATE TABLE account (
    username_DB   TEXT NOT NULL COLLATE NOCASE PRIMARY KEY,
    password_DB   TEXT COLLATE NOCASE,
    name_usr      TEXT COLLATE NOCASE,
    lastname_usr  TEXT COLLATE NOCASE,
    type_usr      TEXT COLLATE NOCASE
);
CREATE TABLE stock (
    code_DB       TEXT(30) NOT NULL COLLATE NOCASE PRIMARY KEY,
    name_DB       TEXT(50) COLLATE NOCASE,
    value_DB      DOUBLE,
    detail_DB     TEXT(50) COLLATE NOCASE,
    isdeleted_DB  TEXT(1)  COLLATE NOCASE
);
CREATE TABLE kodang_amount (
    code_DB       TEXT NOT NULL COLLATE NOCASE PRIMARY KEY,
    amount        TEXT COLLATE NOCASE
);
CREATE TABLE kodang_doc_number (
    list_number    TEXT NOT NULL COLLATE NOCASE PRIMARY KEY,
    time_DB        TEXT COLLATE NOCASE,
    date_DB        TEXT COLLATE NOCASE,
    user_DB        TEXT COLLATE NOCASE,
    type_DB        TEXT COLLATE NOCASE,
    search_date_DB TEXT COLLATE NOCASE
);
CREATE TABLE kodang_in  (list_number TEXT COLLATE NOCASE, code_DB TEXT COLLATE NOCASE, num_DB TEXT COLLATE NOCASE);
CREATE TABLE kodang_out (list_number TEXT COLLATE NOCASE, code_DB TEXT COLLATE NOCASE, num_DB TEXT COLLATE NOCASE);
CREATE TABLE room (
    room_number_DB        TEXT NOT NULL COLLATE NOCASE PRIMARY KEY,
    status_DB             TEXT COLLATE NOCASE,
    name_DB               TEXT COLLATE NOCASE,
    lastname_DB           TEXT COLLATE NOCASE,
    ident_DB              TEXT COLLATE NOCASE,
    water_rate_DB         TEXT COLLATE NOCASE,
    electric_rate_DB      TEXT COLLATE NOCASE,
    room_rate_DB          TEXT COLLATE NOCASE,
    meter_protect_rate_DB TEXT COLLATE NOCASE,
    center_rate_DB        TEXT COLLATE NOCASE,
    madjam_DB             TEXT COLLATE NOCASE,
    input_date_DB         TEXT COLLATE NOCASE
) WITHOUT ROWID;
CREATE TABLE room_inout (
    index_DB        TEXT COLLATE NOCASE,
    room_number_DB  TEXT COLLATE NOCASE,
    name_DB         TEXT COLLATE NOCASE,
    lastname_DB     TEXT COLLATE NOCASE,
    date_DB         TEXT COLLATE NOCASE,
    user_DB         TEXT COLLATE NOCASE,
    type_DB         TEXT COLLATE NOCASE,
    ident_DB        TEXT COLLATE NOCASE,
    madjam_DB       TEXT(50) COLLATE NOCASE,
    date_compare_DB TEXT(20) COLLATE NOCASE
);
CREATE TABLE unit_water (
    index_DB        TEXT COLLATE NOCASE,
    room_number_DB  TEXT COLLATE NOCASE,
    unit_first_DB   TEXT COLLATE NOCASE,
    unit_last_DB    TEXT COLLATE NOCASE,
    date_DB         TEXT COLLATE NOCASE,
    date_compare_DB TEXT(20) COLLATE NOCASE
);
CREATE TABLE unit_electric (
    index_DB        TEXT COLLATE NOCASE,
    room_number_DB  TEXT COLLATE NOCASE,
    unit_first_DB   TEXT COLLATE NOCASE,
    unit_last_DB    TEXT COLLATE NOCASE,
    date_DB         TEXT COLLATE NOCASE,
    date_compare_DB TEXT(20) COLLATE NOCASE
);
CREATE TABLE bai_nee (
    index_DB               TEXT COLLATE NOCASE,
    room_number_DB         TEXT COLLATE NOCASE,
    create_date_DB         TEXT COLLATE NOCASE,
    status_DB              TEXT COLLATE NOCASE,
    room_value_DB          INTEGER,
    water_meter_value_DB   INTEGER,
    center_value_DB        INTEGER,
    water_value_DB         INTEGER,
    electric_value_DB      INTEGER,
    unit_water_first_DB    INTEGER,
    unit_water_last_DB     INTEGER,
    unit_electric_first_DB INTEGER,
    unit_electric_last_DB  INTEGER,
    charge_DB              INTEGER,
    ID_DB                  TEXT COLLATE NOCASE,
    paid_date_DB           TEXT COLLATE NOCASE,
    unit_water_ID_DB       TEXT COLLATE NOCASE,
    unit_electric_ID_DB    TEXT COLLATE NOCASE,
    date_compare_DB        TEXT(20) COLLATE NOCASE
);
CREATE TABLE bai_nee_chk (
    ID_DB          TEXT COLLATE NOCASE,
    date_create_DB TEXT COLLATE NOCASE,
    amount_DB      INTEGER
);
CREATE TABLE rub_jai (
    index_DB                   TEXT COLLATE NOCASE,
    room_number_DB             TEXT COLLATE NOCASE,
    create_date_DB             TEXT COLLATE NOCASE,
    status_DB                  TEXT COLLATE NOCASE,
    rub_room_value_DB          INTEGER,
    rub_water_protect_value_DB INTEGER,
    rub_center_value_DB        INTEGER,
    rub_water_value_DB         INTEGER,
    rub_electric_value_DB      INTEGER,
    jai_water_value_DB         INTEGER,
    jai_electric_value_DB      INTEGER,
    jai_other_value_DB         INTEGER,
    ID_DB                      TEXT COLLATE NOCASE,
    unit_water_ID_DB           TEXT COLLATE NOCASE,
    unit_electric_ID_DB        TEXT COLLATE NOCASE,
    date_compare_DB            TEXT(20) COLLATE NOCASE
);
CREATE TABLE rub_jai_chk (
    ID_DB          TEXT COLLATE NOCASE,
    date_create_DB TEXT COLLATE NOCASE
);

-- The first account, to sign in with and add the others (account_manage stores names upper-case).
INSERT INTO account VALUES ('ADMIN', 'ADMIN', 'ADMIN', 'STOCKMN', 'admin');
