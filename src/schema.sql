-- The mouse list's database: sqlite3 FILE.db < schema.sql
-- Dates are ISO text (yyyy-mm-dd).
CREATE TABLE cumulative (id INTEGER PRIMARY KEY, motoricScore REAL, weight INTEGER, incontinence INTEGER, behavior INTEGER);
CREATE TABLE license (id INTEGER PRIMARY KEY, licenseNumber TEXT, critMotoricScore REAL, critWeight INTEGER, critIncontinence INTEGER, critBehavior INTEGER,
    cumMotoricScoreDay INTEGER, cumMotoricScore REAL, cumWeightDay INTEGER, cumWeight INTEGER, cumIncontinenceDay INTEGER, cumIncontinence INTEGER,
    cumBehaviorDay INTEGER, cumBehavior INTEGER, cumulative_id INTEGER);
CREATE TABLE subproject (id INTEGER PRIMARY KEY, subproject TEXT, MaxMiceNumber INTEGER, license_id INTEGER);
CREATE TABLE genotype (id INTEGER PRIMARY KEY, genotype TEXT, genMod INTEGER);
CREATE TABLE user (id INTEGER PRIMARY KEY, name TEXT);
CREATE TABLE termination (id INTEGER PRIMARY KEY, termination TEXT);
CREATE TABLE anasthesiaType (id INTEGER PRIMARY KEY, anasthesia TEXT);
CREATE TABLE postsurgeryAnalgesia (id INTEGER PRIMARY KEY, analgesia TEXT);
CREATE TABLE procedureType (id INTEGER PRIMARY KEY, procedure TEXT, anasthesiaType_id INTEGER, postsurgeryAnalgesia_id INTEGER);
CREATE TABLE proceduresInSubprojects (subproject_id INTEGER, procedure_id INTEGER);
CREATE TABLE genotypeForSubproject (subproject_id INTEGER, genotype_id INTEGER);
-- Written by the program that records mice, which shares this file; the form reads them and signs mice.
CREATE TABLE mouse (mouseAutoID INTEGER PRIMARY KEY, mouseNumber TEXT, experiment TEXT, dateOfBirth TEXT, dateOfDeath TEXT, signature TEXT,
    genotype_id INTEGER, subproject_id INTEGER, user_id INTEGER, termination_id INTEGER);
CREATE TABLE procedure (mouseAutoID_id INTEGER, procedureType_id INTEGER, dateOfProcedure TEXT, antagonist TEXT, notes TEXT);
CREATE TABLE mouseScore (mouseAutoID_id INTEGER, date TEXT, motoricScore REAL, incontinence INTEGER, behavior INTEGER, weight REAL);
