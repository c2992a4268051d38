-- database.mdb and database_1_1.mdb: the warehouse tables of version 1.1 (update_version_1_1 copies them there), made by the build with sqlite3.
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
    detail_DB     TEXT(50) COLLATE NOCASE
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
