-- tpPCUser.mdb, the template of the per-PC user access database PC\tpPC-<computer>.mdb. Made by
-- the build with sqlite3. SelectAll on lets every user clock on this PC; off, only the users with
-- a tblPCUserAccess row.
CREATE TABLE tblSys (SelectAll YESNO DEFAULT 0);
INSERT INTO tblSys (SelectAll) VALUES (1);

CREATE TABLE tblPCUserAccess (UserID INTEGER);
