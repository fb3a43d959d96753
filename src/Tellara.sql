-- Tellara's database: the tables that the screens read, in SQLite (the program's Access SQL reaches
-- it through stubs/OleDb.vb). Yes/No fields are BOOLEAN, FALSE until set, as in Access.
CREATE TABLE st_student (ID_student INTEGER PRIMARY KEY, Stud_name TEXT, stud_SAF TEXT, stud_FSL TEXT, stud_Number INTEGER,
    stud_Lgnah INTEGER, TmTwzia BOOLEAN NOT NULL DEFAULT FALSE, MsTBad BOOLEAN NOT NULL DEFAULT FALSE, hom_id INTEGER);
CREATE TABLE st_student_mgrrat (stud_SAF TEXT, stud_FSL TEXT);
CREATE TABLE Tab_ts_ligan (num INTEGER, name_Lgnah TEXT, Tmtwzia TEXT NOT NULL DEFAULT 'No', hom_id INTEGER);
CREATE TABLE [tab-Report] (name_Repo TEXT, asm_r TEXT, noa TEXT, ترتيب INTEGER);
INSERT INTO [tab-Report] VALUES ('Rep_TSHiH_Tlab.rdlc', 'نموذج تصحيح', 'Tshih', 1);
