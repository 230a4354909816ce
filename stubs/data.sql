-- Stand-in data: the wider hospital system's records that the nurse notes page reads but never
-- writes (patients, visits, doctors, lookup lists, settings, menu rights). Loaded after
-- src/schema.sql when the start command creates the database.

INSERT INTO Patient VALUES ('P1001', 'Asha Menon', '9800000001'), ('P1002', 'Ravi Kumar', '9800000002'),
    ('P1003', 'Lena Joseph', '9800000003');
INSERT INTO PatientKin VALUES ('P1001', 'V1', 'Suresh Menon', '9811111111'), ('P1001', 'V2', 'Suresh Menon', '9811111111'),
    ('P1003', 'V1', 'Maria Joseph', '9833333333');
INSERT INTO Visit VALUES ('P1001', 'V1', '2026-11-02 09:00:00', 'OP1', 'D1'), ('P1001', 'V2', '2026-12-14 10:30:00', 'OP2', 'D1'),
    ('P1002', 'V1', '2026-12-14 11:00:00', 'OP3', 'D2'), ('P1003', 'V1', '2026-12-15 08:15:00', 'OP4', 'D2');
INSERT INTO Doctor VALUES ('D1', 'Dr. Anand Rao', 'GEN'), ('D2', 'Dr. Priya Nair', 'PAED');
INSERT INTO DoctorSettings VALUES ('D1', 'Y'), ('D2', 'N');
INSERT INTO CareDeskSettings VALUES ('H1', 'U', '', '', 0), ('H2', 'N', 'Current Medicines', 'Earlier Medicines', 1);
INSERT INTO UserMenu VALUES ('H1', 'NURSE1', 'CA', 'CANUN'), ('H1', 'NURSE1', 'CA', 'CAPSL'), ('H1', 'NURSE1', 'CA', 'CAPAA'),
    ('H1', 'NURSE1', 'CA', 'CANUL'), ('H1', 'NURSE1', 'CA', 'CAPEA'), ('H1', 'NURSE1', 'CA', 'CAMEP'),
    ('H1', 'NURSE1', 'CA', 'CAEMY'), ('H1', 'NURSE1', 'CA', 'CATGE'), ('H1', 'NURSE2', 'CA', 'CANUN'), ('H1', 'NURSE2', 'CA', 'CAMEP');
INSERT INTO BGMeter VALUES (1, 'Accu-Check Meter', 'GEN'), (2, 'Ward Glucometer', 'PAED');
INSERT INTO InjDevice VALUES (1, 'Insulin Pen', 'GEN'), (2, 'Syringe', 'PAED');
INSERT INTO Needle VALUES (1, '4 mm', 'GEN'), (2, '6 mm', 'PAED');
INSERT INTO Infiltrate VALUES (1, 'None seen', 'GEN'), (2, 'Mild swelling', 'PAED');
INSERT INTO PainCharacter VALUES (1, 'Sharp'), (2, 'Dull'), (3, 'Burning'), (4, 'Throbbing');
INSERT INTO NurseProcedureMaster VALUES ('PR1', 'Dressing', 'DRS'), ('PR2', 'Injection IM', 'INJ'), ('PR3', 'Nebulisation', 'NEB');
INSERT INTO PedAssessCategory VALUES (1, 'Feeding'), (2, 'Mobility'), (3, 'Communication');
INSERT INTO TriageMaster VALUES ('I', 'red', 'Immediate'), ('O', 'orange', 'Observation'), ('W', 'yellow', 'Waiting'),
    ('D', 'green', 'Dismiss'), ('E', 'blue', 'Expectant');
