-- Stand-in for the program that records mice, their procedures and their scores into the database
-- that this form shares with it; that program is not part of this repository. Run it on a database
-- made from src/schema.sql: sqlite3 FILE.db < stubs/recorded-mice.sql
-- So that it can be tried alone, it first adds the licence, subproject, genotype, users,
-- termination and procedure type that the mice are recorded under, as the form would.
INSERT INTO cumulative (id, motoricScore, weight, incontinence, behavior) VALUES (1, 1.5, 15, 1, 2);
INSERT INTO license (id, licenseNumber, critMotoricScore, critWeight, critIncontinence, critBehavior, cumMotoricScoreDay, cumMotoricScore,
    cumWeightDay, cumWeight, cumIncontinenceDay, cumIncontinence, cumBehaviorDay, cumBehavior, cumulative_id)
    VALUES (1, 'G-0815', 2.5, 20, 2, 3, 3, 2, 3, 15, 2, 1, 2, 2, 1);
INSERT INTO subproject (id, subproject, MaxMiceNumber, license_id) VALUES (1, 'Stroke model', 30, 1), (2, 'Controls', 10, 1);
INSERT INTO genotype (id, genotype, genMod) VALUES (1, 'C57BL/6', 1), (2, 'APP/PS1', 3);
INSERT INTO genotypeForSubproject (subproject_id, genotype_id) VALUES (1, 1), (1, 2), (2, 1);
INSERT INTO user (id, name) VALUES (1, 'Meyer'), (2, 'Schmidt');
INSERT INTO termination (id, termination) VALUES (1, 'End of experiment'), (2, 'Humane endpoint');
INSERT INTO anasthesiaType (id, anasthesia) VALUES (1, 'Isoflurane');
INSERT INTO postsurgeryAnalgesia (id, analgesia) VALUES (1, 'Buprenorphine');
INSERT INTO procedureType (id, procedure, anasthesiaType_id, postsurgeryAnalgesia_id) VALUES (1, 'MCAO', 1, 1), (2, 'MRI', 1, 1);
INSERT INTO proceduresInSubprojects (subproject_id, procedure_id) VALUES (1, 1), (1, 2);

-- What the recording program writes.
INSERT INTO mouse (mouseAutoID, mouseNumber, experiment, dateOfBirth, dateOfDeath, signature, genotype_id, subproject_id, user_id, termination_id) VALUES
    (1, 'M-101', 'EXP-1', '2026-01-05', '2026-03-02', NULL, 1, 1, 1, 1),
    (2, 'M-102', 'EXP-1', '2026-01-05', '2026-03-04', NULL, 2, 1, 1, 2),
    (3, 'M-103', 'EXP-2', '2026-01-12', NULL, NULL, 1, 2, 2, NULL),
    (4, 'M-104', 'EXP-2', '2026-01-12', '2026-02-20', 'Dr. Weber', 1, 2, 2, 1);
INSERT INTO procedure (mouseAutoID_id, procedureType_id, dateOfProcedure, antagonist, notes) VALUES
    (1, 1, '2026-02-01', 'Atipamezole', 'left side'),
    (1, 2, '2026-02-08', 'none', ''),
    (2, 1, '2026-02-03', 'Atipamezole', ''),
    (4, 1, '2026-02-01', 'none', 'control');
INSERT INTO mouseScore (mouseAutoID_id, date, motoricScore, incontinence, behavior, weight) VALUES
    (1, '2026-02-02', 1, 0, 1, 23.5),
    (1, '2026-02-03', 0.5, 0, 0, 24),
    (2, '2026-02-04', 2, 1, 2, 21.2),
    (4, '2026-02-02', 0, 0, 0, 25);
