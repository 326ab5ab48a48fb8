-- The tests' own rows: two licences, their subprojects, and mice recorded with procedures and scores.
INSERT INTO cumulative (id, motoricScore, weight, incontinence, behavior) VALUES (1, 1.5, 15, 1, 2);
INSERT INTO license (id, licenseNumber, critMotoricScore, critWeight, critIncontinence, critBehavior, cumMotoricScoreDay, cumMotoricScore,
    cumWeightDay, cumWeight, cumIncontinenceDay, cumIncontinence, cumBehaviorDay, cumBehavior, cumulative_id)
    VALUES (1, 'L-1', 2.5, 20, 2, 3, 3, 2, 3, 15, 2, 1, 2, 2, 1), (2, 'L-2', 1, 10, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, NULL);
INSERT INTO subproject (id, subproject, MaxMiceNumber, license_id) VALUES (1, 'SP-A', 10, 1), (2, 'SP-B', 5, 1), (3, 'SP-C', 7, 2);
INSERT INTO genotype (id, genotype, genMod) VALUES (1, 'WT', 1), (2, 'KO', 5);
INSERT INTO genotypeForSubproject (subproject_id, genotype_id) VALUES (1, 1);
INSERT INTO user (id, name) VALUES (1, 'Anna'), (2, 'Ben');
INSERT INTO termination (id, termination) VALUES (1, 'Perfusion');
INSERT INTO anasthesiaType (id, anasthesia) VALUES (1, 'Iso');
INSERT INTO postsurgeryAnalgesia (id, analgesia) VALUES (1, 'Bup');
INSERT INTO procedureType (id, procedure, anasthesiaType_id, postsurgeryAnalgesia_id) VALUES (1, 'Surgery', 1, 1);
INSERT INTO proceduresInSubprojects (subproject_id, procedure_id) VALUES (1, 1);
INSERT INTO mouse (mouseAutoID, mouseNumber, experiment, dateOfBirth, dateOfDeath, signature, genotype_id, subproject_id, user_id, termination_id) VALUES
    (1, 'M1', 'E1', '2026-01-01', '2026-03-01', NULL, 1, 1, 1, 1),
    (2, 'M2', 'E1', '2026-01-01', '2026-03-01', 'Dr. X', 1, 1, 2, 1),
    (3, 'M3', 'E2', '2026-01-02', NULL, NULL, 1, 2, 1, NULL),
    (4, 'M4', 'E3', '2026-01-03', NULL, NULL, 1, 3, 1, NULL);
INSERT INTO procedure (mouseAutoID_id, procedureType_id, dateOfProcedure, antagonist, notes) VALUES
    (1, 1, '2026-02-01', 'Ati', 'left'), (2, 1, '2026-02-01', 'none', ''), (3, 1, '2026-02-05', 'none', ''), (4, 1, '2026-02-01', 'none', '');
INSERT INTO mouseScore (mouseAutoID_id, date, motoricScore, incontinence, behavior, weight) VALUES
    (1, '2026-02-02', 1, 0, 1, 23.5), (1, '2026-02-03', 0.5, 0, 0, 24), (2, '2026-02-02', 2, 1, 2, 21), (3, '2026-02-06', 0, 0, 0, 25);
