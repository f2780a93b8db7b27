-- Sample data: what the rest of the hospital system would have entered (stand-in).
-- Ranks, one form with two groups, patients, an admission, a visit, feedback headers,
-- and hospital settings that point at the local FTP server started by start.sh.
INSERT INTO PF_RANK VALUES (1, 'POOR', 'Not satisfied', 1), (2, 'FAIR', 'Partly satisfied', 2), (3, 'GOOD', 'Satisfied', 3),
    (4, 'VERY GOOD', 'Well satisfied', 4), (5, 'EXCELLENT', 'Fully satisfied', 5);
INSERT INTO PF_GROUP VALUES (1, 'Nursing Care'), (2, 'Facilities');
INSERT INTO PF_SUBGROUP VALUES (1, 1, 'Attitude'), (2, 1, 'Response'), (3, 2, 'Room'), (4, 2, 'Food');
INSERT INTO PF_OPTION VALUES
    (1, 1, 1, 'Were the nurses courteous?'),
    (2, 1, 1, 'Did the nurses explain your care?'),
    (3, 1, 2, 'How quickly were your calls answered?'),
    (4, 2, 3, 'Was your room clean?'),
    (5, 2, 3, 'Was your room quiet at night?'),
    (6, 2, 4, 'How was the food?');
INSERT INTO PF_FORMMASTER VALUES (1, 'Patient Satisfaction', 'Y');
INSERT INTO PF_FORMOPTION VALUES (1, 1, 1), (1, 2, 2), (1, 3, 3), (1, 4, 4), (1, 5, 5), (1, 6, 6);
INSERT INTO DOCTOR VALUES (1, 'ANIL KUMAR');
INSERT INTO CONSROOM VALUES (1, 'OPD ROOM 3');
INSERT INTO PATIENT VALUES ('PT0001', 'JOHN MATHEW', 'M', 45, 3, 0), ('PT0002', 'MARY JOSEPH', 'F', 0, 2, 10);
INSERT INTO IPADMISS VALUES ('IP0001', 'PT0001', 1, DATE '2026-12-10', DATE '2026-12-15', 'B-12', 'DELUXE');
INSERT INTO VISITDETL VALUES (1, 'PT0002', 1, 1, DATE '2026-12-15', 'JOSEPH THOMAS');
INSERT INTO PF_FEEDBACK (PFB_SLNO, PFB_CLOSED) VALUES ('FB1001', 'N'), ('FB1002', 'Y'), ('FB1003', 'N');
INSERT INTO HOSPITALSETTINGS VALUES ('ftp://127.0.0.1:2121', 'ftpuser', 'ftppass');
