-- update1_0.mdb (Global_Var.strConn_update_version): the markers of database updates still to run, made by the build with sqlite3.
-- It ships empty: the database made from database_1_2.sql is already at version 1.3.
CREATE TABLE condition_update (
    version_update TEXT NOT NULL COLLATE NOCASE PRIMARY KEY,
    value_update   INTEGER
);
