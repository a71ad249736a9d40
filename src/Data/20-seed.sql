-- Seed data of the data file, run after 10-schema.sql.
-- Real public facts: the 58 California counties with their two-digit county codes, the zip codes'
-- cities and counties, and the 2015 statewide sales and use tax rate of 7.5%. Everything else
-- is sample data for trying the program: business names, people, addresses and account numbers
-- are invented (phone numbers use the fictional 555-01xx range), and the local codes, district
-- rates, fuel, diesel, exemption and excise rates, vending factors, filing zip digits and due
-- dates (the last day of the month after the period) only stand in for the BOE's own tables.

INSERT INTO FIRM (FIRM_NAME, ADDRESS, CITY, STATE, ZIP_CODE, TELEPHONE, FAX, EMAIL, PREPARER_NAME, TITLE)
VALUES ('Capitol Tax Services', '1020 K Street, Suite 300', 'Sacramento', 'CA', '95814',
        '(916) 555-0110', '(916) 555-0111', 'office@example.com', 'Linda Tran', 'EA');

INSERT INTO PREPARER (PREPARER_NAME, TITLE, TELEPHONE, FAX, ENTER_ON_CALCULATOR)
VALUES ('Linda Tran', 'EA', '(916) 555-0110', '(916) 555-0111', 0);

-- 2015 periods. NUM_MONTH sorts them: a month, then the quarter it ends, then the year.
INSERT INTO PERIOD (PERIOD_ID, NUM_MONTH, QUARTER_ID) VALUES
('January','2015-01','1'),
('February','2015-02','1'),
('March','2015-03','1'),
('Jan-Mar','2015-03Q','1'),
('April','2015-04','2'),
('May','2015-05','2'),
('June','2015-06','2'),
('Apr-Jun','2015-06Q','2'),
('FiscalYear','2015-06Y','2'),
('July','2015-07','3'),
('August','2015-08','3'),
('September','2015-09','3'),
('Jul-Sep','2015-09Q','3'),
('October','2015-10','4'),
('November','2015-11','4'),
('December','2015-12','4'),
('Oct-Dec','2015-12Q','4'),
('CalendarYear','2015-12Y','4');

INSERT INTO PERIODMAINFORM (PERIOD_ID, ID_MAIN_FORM, STR_DUE, STR_FOR, SUB_ZIPCODE, INTEREST) VALUES
('January','BOE-401-A','2/28/2015','1/1/2015 TO 1/31/2015','7001',7),
('January','BOE-401-EZ','2/28/2015','1/1/2015 TO 1/31/2015','7002',7),
('January','BOE-401-GS','2/28/2015','1/1/2015 TO 1/31/2015','7003',7),
('January','BOE-501-TK','2/28/2015','1/1/2015 TO 1/31/2015','7004',7),
('February','BOE-401-A','3/31/2015','2/1/2015 TO 2/28/2015','7001',7),
('February','BOE-401-EZ','3/31/2015','2/1/2015 TO 2/28/2015','7002',7),
('February','BOE-401-GS','3/31/2015','2/1/2015 TO 2/28/2015','7003',7),
('February','BOE-501-TK','3/31/2015','2/1/2015 TO 2/28/2015','7004',7),
('March','BOE-401-A','4/30/2015','3/1/2015 TO 3/31/2015','7001',7),
('March','BOE-401-EZ','4/30/2015','3/1/2015 TO 3/31/2015','7002',7),
('March','BOE-401-GS','4/30/2015','3/1/2015 TO 3/31/2015','7003',7),
('March','BOE-501-TK','4/30/2015','3/1/2015 TO 3/31/2015','7004',7),
('Jan-Mar','BOE-401-A','4/30/2015','1/1/2015 TO 3/31/2015','7001',7),
('Jan-Mar','BOE-401-EZ','4/30/2015','1/1/2015 TO 3/31/2015','7002',7),
('Jan-Mar','BOE-401-GS','4/30/2015','1/1/2015 TO 3/31/2015','7003',7),
('Jan-Mar','BOE-501-TK','4/30/2015','1/1/2015 TO 3/31/2015','7004',7),
('Jan-Mar','BOE-1150','2/24/2015','1/1/2015 TO 3/31/2015','7005',7),
('April','BOE-401-A','5/31/2015','4/1/2015 TO 4/30/2015','7001',7),
('April','BOE-401-EZ','5/31/2015','4/1/2015 TO 4/30/2015','7002',7),
('April','BOE-401-GS','5/31/2015','4/1/2015 TO 4/30/2015','7003',7),
('April','BOE-501-TK','5/31/2015','4/1/2015 TO 4/30/2015','7004',7),
('May','BOE-401-A','6/30/2015','5/1/2015 TO 5/31/2015','7001',7),
('May','BOE-401-EZ','6/30/2015','5/1/2015 TO 5/31/2015','7002',7),
('May','BOE-401-GS','6/30/2015','5/1/2015 TO 5/31/2015','7003',7),
('May','BOE-501-TK','6/30/2015','5/1/2015 TO 5/31/2015','7004',7),
('June','BOE-401-A','7/31/2015','6/1/2015 TO 6/30/2015','7001',7),
('June','BOE-401-EZ','7/31/2015','6/1/2015 TO 6/30/2015','7002',7),
('June','BOE-401-GS','7/31/2015','6/1/2015 TO 6/30/2015','7003',7),
('June','BOE-501-TK','7/31/2015','6/1/2015 TO 6/30/2015','7004',7),
('Apr-Jun','BOE-401-A','7/31/2015','4/1/2015 TO 6/30/2015','7001',7),
('Apr-Jun','BOE-401-EZ','7/31/2015','4/1/2015 TO 6/30/2015','7002',7),
('Apr-Jun','BOE-401-GS','7/31/2015','4/1/2015 TO 6/30/2015','7003',7),
('Apr-Jun','BOE-501-TK','7/31/2015','4/1/2015 TO 6/30/2015','7004',7),
('Apr-Jun','BOE-1150','5/24/2015','4/1/2015 TO 6/30/2015','7005',7),
('FiscalYear','BOE-401-A','7/31/2015','7/1/2014 TO 6/30/2015','7001',7),
('FiscalYear','BOE-401-EZ','7/31/2015','7/1/2014 TO 6/30/2015','7002',7),
('FiscalYear','BOE-401-GS','7/31/2015','7/1/2014 TO 6/30/2015','7003',7),
('FiscalYear','BOE-501-TK','7/31/2015','7/1/2014 TO 6/30/2015','7004',7),
('FiscalYear','BOE-1150','5/24/2015','7/1/2014 TO 6/30/2015','7005',7),
('July','BOE-401-A','8/31/2015','7/1/2015 TO 7/31/2015','7001',7),
('July','BOE-401-EZ','8/31/2015','7/1/2015 TO 7/31/2015','7002',7),
('July','BOE-401-GS','8/31/2015','7/1/2015 TO 7/31/2015','7003',7),
('July','BOE-501-TK','8/31/2015','7/1/2015 TO 7/31/2015','7004',7),
('August','BOE-401-A','9/30/2015','8/1/2015 TO 8/31/2015','7001',7),
('August','BOE-401-EZ','9/30/2015','8/1/2015 TO 8/31/2015','7002',7),
('August','BOE-401-GS','9/30/2015','8/1/2015 TO 8/31/2015','7003',7),
('August','BOE-501-TK','9/30/2015','8/1/2015 TO 8/31/2015','7004',7),
('September','BOE-401-A','10/31/2015','9/1/2015 TO 9/30/2015','7001',7),
('September','BOE-401-EZ','10/31/2015','9/1/2015 TO 9/30/2015','7002',7),
('September','BOE-401-GS','10/31/2015','9/1/2015 TO 9/30/2015','7003',7),
('September','BOE-501-TK','10/31/2015','9/1/2015 TO 9/30/2015','7004',7),
('Jul-Sep','BOE-401-A','10/31/2015','7/1/2015 TO 9/30/2015','7001',7),
('Jul-Sep','BOE-401-EZ','10/31/2015','7/1/2015 TO 9/30/2015','7002',7),
('Jul-Sep','BOE-401-GS','10/31/2015','7/1/2015 TO 9/30/2015','7003',7),
('Jul-Sep','BOE-501-TK','10/31/2015','7/1/2015 TO 9/30/2015','7004',7),
('Jul-Sep','BOE-1150','8/24/2015','7/1/2015 TO 9/30/2015','7005',7),
('October','BOE-401-A','11/30/2015','10/1/2015 TO 10/31/2015','7001',7),
('October','BOE-401-EZ','11/30/2015','10/1/2015 TO 10/31/2015','7002',7),
('October','BOE-401-GS','11/30/2015','10/1/2015 TO 10/31/2015','7003',7),
('October','BOE-501-TK','11/30/2015','10/1/2015 TO 10/31/2015','7004',7),
('November','BOE-401-A','12/31/2015','11/1/2015 TO 11/30/2015','7001',7),
('November','BOE-401-EZ','12/31/2015','11/1/2015 TO 11/30/2015','7002',7),
('November','BOE-401-GS','12/31/2015','11/1/2015 TO 11/30/2015','7003',7),
('November','BOE-501-TK','12/31/2015','11/1/2015 TO 11/30/2015','7004',7),
('December','BOE-401-A','1/31/2016','12/1/2015 TO 12/31/2015','7001',7),
('December','BOE-401-EZ','1/31/2016','12/1/2015 TO 12/31/2015','7002',7),
('December','BOE-401-GS','1/31/2016','12/1/2015 TO 12/31/2015','7003',7),
('December','BOE-501-TK','1/31/2016','12/1/2015 TO 12/31/2015','7004',7),
('Oct-Dec','BOE-401-A','1/31/2016','10/1/2015 TO 12/31/2015','7001',7),
('Oct-Dec','BOE-401-EZ','1/31/2016','10/1/2015 TO 12/31/2015','7002',7),
('Oct-Dec','BOE-401-GS','1/31/2016','10/1/2015 TO 12/31/2015','7003',7),
('Oct-Dec','BOE-501-TK','1/31/2016','10/1/2015 TO 12/31/2015','7004',7),
('Oct-Dec','BOE-1150','11/24/2015','10/1/2015 TO 12/31/2015','7005',7),
('CalendarYear','BOE-401-A','1/31/2016','1/1/2015 TO 12/31/2015','7001',7),
('CalendarYear','BOE-401-EZ','1/31/2016','1/1/2015 TO 12/31/2015','7002',7),
('CalendarYear','BOE-401-GS','1/31/2016','1/1/2015 TO 12/31/2015','7003',7),
('CalendarYear','BOE-501-TK','1/31/2016','1/1/2015 TO 12/31/2015','7004',7),
('CalendarYear','BOE-1150','11/24/2015','1/1/2015 TO 12/31/2015','7005',7);

-- Local codes (sample): the district rate beyond the statewide rate, by quarter 1..4.
-- '000' has no district tax; 013 is not in force in the first quarter ('x').
INSERT INTO LOCALCODE (LOCAL_CODE_ID, DISTRICT_TAX_NAME, TAX_RATE_1, TAX_RATE_2, TAX_RATE_3, TAX_RATE_4) VALUES
('000','UNINCORPORATED AREA (NO DISTRICT TAX)','0','0','0','0'),
('010','ALAMEDA COUNTY','0.015','0.02','0.02','0.02'),
('011','CITY OF OAKLAND','0.015','0.02','0.02','0.02'),
('012','CITY OF BERKELEY','0.015','0.02','0.02','0.02'),
('013','CITY OF BERKELEY WATERFRONT DISTRICT','x','0.025','0.025','0.025'),
('150','KERN COUNTY','0','0','0','0'),
('190','LOS ANGELES COUNTY','0.015','0.015','0.015','0.015'),
('191','CITY OF LOS ANGELES','0.015','0.015','0.015','0.015'),
('192','CITY OF SANTA MONICA','0.02','0.02','0.02','0.02'),
('193','CITY OF PASADENA','0.015','0.015','0.015','0.015'),
('340','SACRAMENTO COUNTY','0.005','0.005','0.005','0.005'),
('341','CITY OF SACRAMENTO','0.005','0.005','0.005','0.005'),
('342','CITY OF GALT','0.01','0.01','0.01','0.01'),
('370','SAN DIEGO COUNTY','0.005','0.005','0.005','0.005'),
('371','CITY OF SAN DIEGO','0.005','0.005','0.005','0.005'),
('372','CITY OF LA MESA','0.0125','0.0125','0.0125','0.0125'),
('380','SAN FRANCISCO COUNTY','0.0125','0.0125','0.0125','0.0125');

-- The 58 counties with their county codes. County and district names are in capitals, as
-- the spread of Schedule A to Schedule B compares them.
INSERT INTO COUNTY (COUNTY_CODE, COUNTY_NAME) VALUES
('01','ALAMEDA'),('02','ALPINE'),('03','AMADOR'),('04','BUTTE'),('05','CALAVERAS'),
('06','COLUSA'),('07','CONTRA COSTA'),('08','DEL NORTE'),('09','EL DORADO'),('10','FRESNO'),
('11','GLENN'),('12','HUMBOLDT'),('13','IMPERIAL'),('14','INYO'),('15','KERN'),
('16','KINGS'),('17','LAKE'),('18','LASSEN'),('19','LOS ANGELES'),('20','MADERA'),
('21','MARIN'),('22','MARIPOSA'),('23','MENDOCINO'),('24','MERCED'),('25','MODOC'),
('26','MONO'),('27','MONTEREY'),('28','NAPA'),('29','NEVADA'),('30','ORANGE'),
('31','PLACER'),('32','PLUMAS'),('33','RIVERSIDE'),('34','SACRAMENTO'),('35','SAN BENITO'),
('36','SAN BERNARDINO'),('37','SAN DIEGO'),('38','SAN FRANCISCO'),('39','SAN JOAQUIN'),('40','SAN LUIS OBISPO'),
('41','SAN MATEO'),('42','SANTA BARBARA'),('43','SANTA CLARA'),('44','SANTA CRUZ'),('45','SHASTA'),
('46','SIERRA'),('47','SISKIYOU'),('48','SOLANO'),('49','SONOMA'),('50','STANISLAUS'),
('51','SUTTER'),('52','TEHAMA'),('53','TRINITY'),('54','TULARE'),('55','TUOLUMNE'),
('56','VENTURA'),('57','YOLO'),('58','YUBA');

INSERT INTO ZIPCODE (ZIPCODE, CITY, COUNTYNAME) VALUES
('90012','Los Angeles','LOS ANGELES'),('90401','Santa Monica','LOS ANGELES'),
('91101','Pasadena','LOS ANGELES'),('94103','San Francisco','SAN FRANCISCO'),
('94607','Oakland','ALAMEDA'),('94704','Berkeley','ALAMEDA'),
('95814','Sacramento','SACRAMENTO'),('95632','Galt','SACRAMENTO'),
('92101','San Diego','SAN DIEGO'),('91942','La Mesa','SAN DIEGO'),
('93301','Bakersfield','KERN');

-- Rates in percent for 2015. REGULAR is the statewide rate; the others are sample values
-- (EXCISE per gallon of diesel, changing on July 1).
INSERT INTO EFFECT (Name, Rate, BeginDate, EndDate) VALUES
('REGULAR',7.5,'1/1/2015','12/31/2015'),
('FUEL',2.25,'1/1/2015','12/31/2015'),
('DIESEL',9.25,'1/1/2015','12/31/2015'),
('EXEMPTION',4.1875,'1/1/2015','12/31/2015'),
('EXCISE',0.10,'1/1/2015','6/30/2015'),
('EXCISE',0.13,'7/1/2015','12/31/2015');

-- Vending: percent of tax-included receipts that is taxable, when all sales are taxable
-- (100 / (1 + rate)) and when 33% are (33 / (1 + 0.33 * rate)).
INSERT INTO VENDINGRATE (TaxRate, "100Taxable", "33Taxable") VALUES
('7.5',93.0233,32.203),
('7.75',92.8074,32.1771),
('8',92.5926,32.1512),
('8.25',92.3788,32.1254),
('8.5',92.1659,32.0996),
('8.75',91.954,32.0739),
('9',91.7431,32.0482),
('9.25',91.5332,32.0225),
('9.5',91.3242,31.9969),
('9.75',91.1162,31.9713),
('10',90.9091,31.9458);

-- Clients (sample). Between them: forms A, G, B, M, E, AV; single and multi-location;
-- every filing type.
INSERT INTO CLIENT (CLIENT_ID, BUSINESS_NAME, OWNER_NAME, TELEPHONE, FAX, TAX_FORM, IS_SINGLE, FILING_TYPE,
  AN_1, AN_2, AN_3, AN_4, ACCOUNT_NO, LOGIN_CODE, BUSINESS_ADDRESS, BA_CITY, BIZ_CODE, STARTED_DATE,
  BATCH_TYPE_1, BATCH_TYPE_2, SIGNER_NAME, SIGNER_PHONE, ACC_501_TK_1, ACC_501_TK_2, ACC_501_TK_3, ACC_501_TK_4) VALUES
(1,'Golden Poppy Cafe','Maria Alvarez','(213) 555-0142','(___) ___-____','A','YES','Quarterly Without Prepayment',
  'SR','AS','100','234567','100-234567','GP4821','','','BC7225','3/1/2009','SR','QR','Maria Alvarez','','','','',''),
(2,'Harbor Fuel Stop','Daniel Ortiz','(619) 555-0187','(619) 555-0188','G','YES','Monthly',
  'SR','ET','102','345678','102-345678','HF1934','','','BC4471','6/15/2011','SR','MO','Daniel Ortiz','(619) 555-0189','TK','ET','44','012345'),
(3,'Coastal Hardware Co.','Henry Chen','(510) 555-0123','(510) 555-0124','BM','NO','Quarterly With Prepayment',
  'SR','BH','101','456789','101-456789','CH7710','1200 Broadway','Oakland','BC4441','1/10/2005','SR','QP','Henry Chen','','','','',''),
(4,'Sierra Catering','Anna Novak','(916) 555-0156','(___) ___-____','M','YES','Monthly',
  'SR','KH','103','567890','103-567890','SC5502','','','BC7223','9/1/2012','SR','MO','Anna Novak','','','','',''),
(5,'Redwood Books','Samuel Price','(415) 555-0171','(___) ___-____','E','YES','Calendar Year',
  'SR','BY','104','678901','104-678901','RB2290','','','BC4512','2/1/2010','SR','YR','Samuel Price','','','','',''),
(6,'Mesa Vending Services','Rosa Diaz','(619) 555-0163','(619) 555-0164','AV','YES','Fiscal Year Ended June 30',
  'SR','GH','105','789012','105-789012','MV6613','','','BC4542','7/1/2013','SR','YR','Rosa Diaz','','','','',''),
(7,'Valley Auto Parts','Kevin Moore','(626) 555-0135','(626) 555-0136','A','NO','Monthly',
  'SR','AR','106','890123','106-890123','VA3347','','','BC4413','4/1/2008','SR','MO','Kevin Moore','','','','',''),
(8,'Delta Truck Plaza','Joyce Hill','(209) 555-0149','(209) 555-0150','G','NO','Quarterly Without Prepayment',
  'SR','JH','107','901234','107-901234','DT8820','','','BC4471','11/1/2007','SR','QR','Joyce Hill','','TK','JH','45','023456'),
(9,'Bayview Garden Supply','Peter Lam','(510) 555-0177','(___) ___-____','B','YES','Quarterly With Prepayment',
  'SR','BH','108','012345','108-012345','BG4409','','','BC4442','5/1/2014','SR','QP','Peter Lam','','','','','');

-- Locations: each client's main one (MASTER='YES') and the sub-outlets of multi-location clients.
INSERT INTO LOCATION (LOCATION_ID, CLIENT_ID, MASTER, SUB_OUTLET_NUMBER, ADDRESS, CITY, STATE, ZIP_CODE, CITY_CODE, LOCAL_CODE, DISTRICT_CODE) VALUES
(1,1,'YES','','418 W 5th Street','Los Angeles','CA','90012','190','191','001'),
(2,2,'YES','','2250 Harbor Drive','San Diego','CA','92101','370','371','001'),
(3,3,'YES','','1200 Broadway','Oakland','CA','94607','010','011','001'),
(4,3,'NO','001','1200 Broadway','Oakland','CA','94607','010','011','001'),
(5,3,'NO','002','2150 Shattuck Avenue','Berkeley','CA','94704','010','012-1,013-2,013-3,013-4','002'),
(6,4,'YES','','1500 J Street','Sacramento','CA','95814','340','341','001'),
(7,5,'YES','','880 Mission Street','San Francisco','CA','94103','380','380','001'),
(8,6,'YES','','8300 La Mesa Boulevard','La Mesa','CA','91942','370','372','001'),
(9,7,'YES','','75 E Colorado Boulevard','Pasadena','CA','91101','190','193','001'),
(10,7,'NO','001','75 E Colorado Boulevard','Pasadena','CA','91101','190','193','001'),
(11,7,'NO','002','1400 Wilshire Boulevard','Santa Monica','CA','90401','190','192','002'),
(12,8,'YES','','400 C Street','Galt','CA','95632','340','342','001'),
(13,8,'NO','001','400 C Street','Galt','CA','95632','340','342','001'),
(14,8,'NO','002','2100 Golden State Avenue','Bakersfield','CA','93301','150','150','002'),
(15,9,'YES','','2400 Telegraph Avenue','Berkeley','CA','94704','010','012-1,013-2,013-3,013-4','001');

-- Saved returns for earlier periods, so that "last period" finds data.
INSERT INTO TAXRETURN (TAX_RETURN_ID, CLIENT_ID, PERIOD_ID, "1STPREPAYMENT", "2NDPREPAYMENT", LINE_19) VALUES
(1,1,'Jan-Mar',0,0,8235),
(2,2,'January',0,0,7360),
(3,3,'Jan-Mar',3000,3000,10395),
(4,4,'January',0,0,4240);

INSERT INTO SALETAX (TAX_RETURN_ID, LOCATION_ID, LINE_1, LINE_2, LINE_50, LINE_51, LINE_15, LINE_70) VALUES
(1,1,120000,1500,0,30000,0,0),
(2,2,96000,0,4000,0,8000,60000),
(3,4,80000,0,5000,0,0,0),
(3,5,40000,500,0,0,0,0),
(4,6,53000,0,0,0,0,0);

INSERT INTO SCHA (TAX_RETURN_ID, LOCAL_CODE_ID, COL_A5, COL_A6A7) VALUES
(4,'341',42000,0),(4,'191',8000,0),(4,'000',3000,0);

INSERT INTO SCHB (TAX_RETURN_ID, CODE, AMOUNT) VALUES (3,'01',1155);

INSERT INTO FUELSELLER (TAX_RETURN_ID, LOCATION_ID, FUELSALE_NAME, ACCOUNT, FUEL_PUR, DIESEL_PUR, AIRCRAFTJET_PUR, FUEL_PAID, DIESEL_PAID, AIRCRAFTJET_PAID) VALUES
(2,2,'Pacific Coast Petroleum','044-123456',25000,3000,0,1500,480,0),
(2,2,'Southland Diesel Supply','044-654321',0,2000,0,0,320,0);

INSERT INTO COVERLETTER (TAX_RETURN_ID, NGAY, DEAR) VALUES
(1,'4/20/2015','Ms. Alvarez'),
(3,'4/24/2015','Mr. Chen');
