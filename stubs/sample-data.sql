-- Stand-in sample data: the records that other modules of the hospital system enter.
-- Users are the sign-in stand-in's own table.
CREATE TABLE USERS (USER_CODE TEXT PRIMARY KEY, USER_NAME TEXT NOT NULL, HO_CODE TEXT NOT NULL);
INSERT INTO USERS VALUES ('nurse', 'Nurse Mary', 'H1'), ('head', 'Head Nurse Joseph', 'H1');
INSERT INTO USER_MENU_RIGHTS VALUES ('H1', 'head', 'DL', 'S', 'ALLOW_DIALYSIS_ENTRY_EDIT');
-- Visit 101: open, with a plan, not started; 102: open, no plan; 103: completed; 104: open, started, with readings.
INSERT INTO DIALYSIS_VISIT (DVN_SLNO, PT_NO, DVC_STATUS, DVD_STARTTIME, DVC_STARTSTAFFCODE) VALUES
    (101, 'PT0001', 'O', NULL, NULL),
    (102, 'PT0002', 'O', NULL, NULL),
    (103, 'PT0003', 'C', '2026-12-01 08:00:00', 'ST02'),
    (104, 'PT0004', 'O', '2026-12-15 07:45:00', 'ST01');
INSERT INTO DIALYSIS_PLAN (DVN_SLNO) VALUES (101), (103), (104);
INSERT INTO DIALYSIS_STAFF VALUES ('ST01', 'Anna Mathew'), ('ST02', 'Ravi Kumar'), ('ST03', 'Susan George');
INSERT INTO HD_FLOWSHEET (DVN_SLNO, TAKETIME, SBP, DBP, PULSE, BLODFLOW, VP, AP, TEMPDP, COMPLICATION, MEDICATION, ROUTE, DSN_UFRATE, DSC_REMARKS) VALUES
    (103, '2026-12-01 09:00:00', 130, 85, 78, 300, 150, 120, 36.8, '', '', '', 500, 'stable'),
    (103, '2026-12-01 08:30:00', 140, 90, 82, 250, 140, 110, 36.9, 'cramps', 'saline', 'IV', 450, ''),
    (104, '2026-12-15 08:00:00', 128, 84, 76, 300, 150, 120, 36.7, '', '', '', 500, '');
INSERT INTO VITALS_RANGE VALUES (36.1, 37.5, 200, 400, 50, 200, 50, 200, 60, 100, 90, 140, 60, 90);
INSERT INTO HOSPITAL_SETTINGS VALUES ('C');
