-- The pages of each BOE form, joined in ORDERID order by CMainForm.GroupPages. FILE_NAME is a
-- template in the forms folder. SCHEDULE tells when a page goes in: '' always, 'S' or 'L' for
-- Schedule A short or long (the worksheet's Type531Form), 'B' for clients of form letter B,
-- 'C' for clients with sub-outlets, 'T' when the return has Schedule T entries.
CREATE TABLE SUBFORM (
    ID_MAIN_FORM TEXT NOT NULL,
    SUB_FORM_ID TEXT NOT NULL,
    SUB_FORM_NAME TEXT,
    FILE_NAME TEXT,
    SCHEDULE TEXT NOT NULL DEFAULT '',
    ORDERID INTEGER,
    PRIMARY KEY (ID_MAIN_FORM, SUB_FORM_ID)
);

INSERT INTO SUBFORM VALUES ('BOE-401-A', 'COVER', 'Cover Letter', 'CoverLetter.pdf', '', 1);
INSERT INTO SUBFORM VALUES ('BOE-401-A', 'BOE-401-A', 'State, Local and District Sales and Use Tax Return', 'BOE-401-A.pdf', '', 2);
INSERT INTO SUBFORM VALUES ('BOE-401-A', 'BOE-531-A1', 'Schedule A, District Tax (short)', 'BOE-531-A1.pdf', 'S', 3);
INSERT INTO SUBFORM VALUES ('BOE-401-A', 'BOE-531-A2', 'Schedule A, District Tax (long)', 'BOE-531-A2.pdf', 'L', 4);
INSERT INTO SUBFORM VALUES ('BOE-401-A', 'BOE-531-B', 'Schedule B, Local Tax by County', 'BOE-531-B.pdf', 'B', 5);
INSERT INTO SUBFORM VALUES ('BOE-401-A', 'BOE-531-C', 'Schedule C, Local Tax by Sub-outlet', 'BOE-531-C.pdf', 'C', 6);
INSERT INTO SUBFORM VALUES ('BOE-401-A', 'BOE-531-T', 'Schedule T', 'BOE-531-T.pdf', 'T', 7);
INSERT INTO SUBFORM VALUES ('BOE-401-EZ', 'COVER', 'Cover Letter', 'CoverLetter.pdf', '', 1);
INSERT INTO SUBFORM VALUES ('BOE-401-EZ', 'BOE-401-EZ', 'Short Form Sales and Use Tax Return', 'BOE-401-EZ.pdf', '', 2);
INSERT INTO SUBFORM VALUES ('BOE-401-GS', 'COVER', 'Cover Letter', 'CoverLetter.pdf', '', 1);
INSERT INTO SUBFORM VALUES ('BOE-401-GS', 'BOE-401-GS', 'Sales and Use Tax Return for Gasoline Stations', 'BOE-401-GS.pdf', '', 2);
INSERT INTO SUBFORM VALUES ('BOE-401-GS', 'BOE-531-G', 'Schedule G, Sales Tax Prepaid on Fuel', 'BOE-531-G.pdf', '', 3);
INSERT INTO SUBFORM VALUES ('BOE-401-GS', 'BOE-531-C', 'Schedule C, Local Tax by Sub-outlet', 'BOE-531-C.pdf', 'C', 4);
INSERT INTO SUBFORM VALUES ('BOE-501-TK', 'COVER', 'Cover Letter', 'CoverLetter.pdf', '', 1);
INSERT INTO SUBFORM VALUES ('BOE-501-TK', 'BOE-501-TK', 'Underground Storage Tank Maintenance Fee Return', 'BOE-501-TK.pdf', '', 2);
INSERT INTO SUBFORM VALUES ('BOE-1150', 'BOE-1150', 'Prepayment of Sales and Use Tax', 'BOE-1150.pdf', '', 1);
