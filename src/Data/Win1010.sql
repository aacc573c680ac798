-- Win1010.db: schema and starting rows of the program's database.
-- The build makes the file with: sqlite3 Win1010.db < Win1010.sql
-- The award tables (10x_bar, cw_bar, m_bar, vp_bar, pfx_bar, dig_bar, co_bar, dx_bar) are not
-- here: awards.sql makes them when Awards > Initialize first runs.
-- Rows are a small working set, not full reference lists; Utility > Update Country/Prefix loads the
-- full country and prefix lists from cty.csv.
BEGIN TRANSACTION;

-- The contact log. pkey is AUTOINCREMENT because ClearTable resets sqlite_sequence by name.
CREATE TABLE [log](
  [pkey] INTEGER PRIMARY KEY AUTOINCREMENT,
  [Date_Time] DATETIME,
  [Callsign] VARCHAR(10),
  [Name] VARCHAR(15),
  [Country] VARCHAR(50),
  [State] VARCHAR(30),
  [City] VARCHAR(50),
  [County] VARCHAR(50),
  [Grid] VARCHAR(6),
  [Band] VARCHAR(6),
  [Mode] VARCHAR(10),
  [RSTR] INTEGER DEFAULT 0,
  [RSTS] INTEGER DEFAULT 0,
  [TenTen] INTEGER DEFAULT 0,
  [VP] INTEGER DEFAULT 0,
  [EPC] INTEGER DEFAULT 0,
  [P070] INTEGER DEFAULT 0,
  [DXCC] INTEGER DEFAULT 0,
  [PXBAR] CHAR(2),
  [SPARE] VARCHAR(10),
  [NEWCO] CHAR(2),
  [NEWCTY] CHAR(2),
  [BAR] CHAR(2),
  [QSL] CHAR(1),
  [EQSL] CHAR(1),
  [LOTW] CHAR(1),
  [COBAR] CHAR(2),
  [VPBAR] CHAR(2),
  [MBAR] CHAR(2),
  [CW] CHAR(2),
  [MOBILE] CHAR(1),
  [DXBAR] CHAR(2),
  [DIGBAR] CHAR(2),
  [QSONOTE] TEXT,
  [QRZ] CHAR(1),
  [PFX] VARCHAR(10));

-- As MODULE1.countrycreate. Active rows have deleted='N'; longitude is negative west.
CREATE TABLE [country](
  [prefix] VARCHAR(6),
  [name] VARCHAR(50),
  [zone] INTEGER NOT NULL DEFAULT 0,
  [cont] CHAR(2),
  [latitude] FLOAT NOT NULL DEFAULT 0,
  [longitude] FLOAT NOT NULL DEFAULT 0,
  [dxcc] INTEGER NOT NULL,
  [deleted] CHAR(1) DEFAULT 'Y',
  [pkey] INTEGER PRIMARY KEY AUTOINCREMENT,
  [Notes] VARCHAR(255));
CREATE INDEX [_name] ON [country]([name]);
CREATE INDEX [_dxcc] ON [country]([dxcc]);

-- Callsign prefix (old) to country prefix (new). LocateCountry shortens the call one character
-- at a time and at each length first tries old = text & '%', then old = text.
CREATE TABLE [prefix](
  [pkey] INTEGER PRIMARY KEY AUTOINCREMENT,
  [new] VARCHAR(6),
  [old] VARCHAR(20),
  [dummy] TEXT);

CREATE TABLE [state](
  [id] CHAR(2),
  [name] VARCHAR(30),
  [latitude] FLOAT NOT NULL DEFAULT 0,
  [longitude] FLOAT NOT NULL DEFAULT 0,
  [pkey] INTEGER PRIMARY KEY AUTOINCREMENT);

-- state is the two-letter id; name is the county name as the log stores it (title case).
CREATE TABLE [county](
  [state] CHAR(2),
  [name] VARCHAR(50),
  [latitude] FLOAT NOT NULL DEFAULT 0,
  [longitude] FLOAT NOT NULL DEFAULT 0,
  [pkey] INTEGER PRIMARY KEY AUTOINCREMENT);

-- RCV and SNT are the default received and sent reports for the mode.
CREATE TABLE [modes](
  [name] VARCHAR(10),
  [pkey] INTEGER PRIMARY KEY AUTOINCREMENT,
  [RCV] INTEGER NOT NULL DEFAULT 59,
  [SNT] INTEGER NOT NULL DEFAULT 59);

CREATE TABLE [Contest](
  [Name] VARCHAR(50),
  [Notes] VARCHAR(100),
  [pkey] INTEGER PRIMARY KEY AUTOINCREMENT);

-- status 2 marks a silent key.
CREATE TABLE [members](
  [pkey] INTEGER PRIMARY KEY AUTOINCREMENT,
  [ten] INTEGER NOT NULL DEFAULT 0,
  [callsign] VARCHAR(10),
  [name] VARCHAR(40),
  [city] VARCHAR(40),
  [state] VARCHAR(30),
  [zipcode] VARCHAR(10),
  [country] VARCHAR(50),
  [status] INTEGER NOT NULL DEFAULT 0);

-- As MODULE1.db95create. QTH is a two-letter state for US stations, else the country name.
CREATE TABLE [DB95](
  [pkey] INTEGER PRIMARY KEY AUTOINCREMENT,
  [TENTEN] INTEGER NOT NULL DEFAULT 0,
  [CALLSIGN] VARCHAR(6),
  [NAME] VARCHAR(12),
  [QTH] VARCHAR(15));

CREATE TABLE [vp](
  [pkey] INTEGER PRIMARY KEY AUTOINCREMENT,
  [VP] INTEGER NOT NULL DEFAULT 0,
  [TENTEN] INTEGER NOT NULL DEFAULT 0);

CREATE TABLE [EPC](
  [callsign] VARCHAR(10),
  [number] INTEGER NOT NULL DEFAULT 0,
  [pkey] INTEGER PRIMARY KEY AUTOINCREMENT);

CREATE TABLE [P070](
  [callsign] VARCHAR(10),
  [number] INTEGER NOT NULL DEFAULT 0,
  [pkey] INTEGER PRIMARY KEY AUTOINCREMENT);

-- Pair1 and Pair2 are the 10-10 numbers of two members.
CREATE TABLE [OMXYL](
  [pkey] INTEGER PRIMARY KEY AUTOINCREMENT,
  [Pair1] INTEGER NOT NULL DEFAULT 0,
  [Pair2] INTEGER NOT NULL DEFAULT 0);

-- Address is host:port (port 23 when absent); an address containing "localhost" means a TNC.
-- ClusterSetup joins the text columns with +, so none may be NULL. 107 is the default pkey.
CREATE TABLE [DXClusters](
  [NickName] VARCHAR(30) NOT NULL DEFAULT '',
  [Address] VARCHAR(80) NOT NULL DEFAULT '',
  [City] VARCHAR(40) NOT NULL DEFAULT '',
  [State] VARCHAR(30) NOT NULL DEFAULT '',
  [pkey] INTEGER PRIMARY KEY AUTOINCREMENT);

CREATE TABLE [zipcodes](
  [zip] CHAR(5),
  [city] VARCHAR(40),
  [state] CHAR(2),
  [county] VARCHAR(50),
  [latitude] FLOAT NOT NULL DEFAULT 0,
  [longitude] FLOAT NOT NULL DEFAULT 0,
  [country] VARCHAR(50),
  [pkey] INTEGER PRIMARY KEY AUTOINCREMENT);

INSERT INTO [country]([prefix],[name],[zone],[cont],[latitude],[longitude],[dxcc],[deleted]) VALUES
  ('K','United States',5,'NA',37.53,-91.67,291,'N'),
  ('VE','Canada',5,'NA',44.35,-78.75,1,'N'),
  ('KL','Alaska',1,'NA',61.40,-148.87,6,'N'),
  ('KH6','Hawaii',31,'OC',21.12,-157.48,110,'N'),
  ('KP4','Puerto Rico',8,'NA',18.18,-66.55,202,'N'),
  ('KP2','US Virgin Islands',8,'NA',17.73,-64.80,285,'N'),
  ('KH2','Guam',27,'OC',13.37,144.70,103,'N'),
  ('XE','Mexico',6,'NA',21.32,-100.23,50,'N'),
  ('CO','Cuba',8,'NA',21.50,-80.00,70,'N'),
  ('C6','Bahamas',8,'NA',24.25,-76.00,60,'N'),
  ('G','England',14,'EU',52.77,-1.47,223,'N'),
  ('GM','Scotland',14,'EU',56.82,-4.18,279,'N'),
  ('GW','Wales',14,'EU',52.28,-3.73,294,'N'),
  ('EI','Ireland',14,'EU',53.13,-8.02,245,'N'),
  ('DL','Germany',14,'EU',51.00,10.00,230,'N'),
  ('F','France',14,'EU',46.00,2.00,227,'N'),
  ('EA','Spain',14,'EU',40.37,-4.88,281,'N'),
  ('CT','Portugal',14,'EU',39.50,-8.00,272,'N'),
  ('I','Italy',15,'EU',42.82,12.58,248,'N'),
  ('PA','Netherlands',14,'EU',52.28,5.47,263,'N'),
  ('ON','Belgium',14,'EU',50.70,4.85,209,'N'),
  ('HB','Switzerland',14,'EU',46.87,8.12,287,'N'),
  ('OE','Austria',15,'EU',47.33,13.33,206,'N'),
  ('SP','Poland',15,'EU',52.28,18.67,269,'N'),
  ('SM','Sweden',14,'EU',61.20,14.57,284,'N'),
  ('LA','Norway',14,'EU',61.00,9.00,266,'N'),
  ('OH','Finland',15,'EU',63.78,27.08,224,'N'),
  ('UA','European Russia',16,'EU',53.65,41.37,54,'N'),
  ('UA9','Asiatic Russia',17,'AS',55.88,84.08,15,'N'),
  ('JA','Japan',25,'AS',36.40,138.38,339,'N'),
  ('HL','South Korea',25,'AS',36.23,127.90,137,'N'),
  ('BY','China',24,'AS',36.00,102.00,318,'N'),
  ('VK','Australia',30,'OC',-23.70,132.33,150,'N'),
  ('ZL','New Zealand',32,'OC',-41.83,173.27,170,'N'),
  ('PY','Brazil',11,'SA',-10.00,-53.00,108,'N'),
  ('LU','Argentina',13,'SA',-34.80,-65.92,100,'N'),
  ('CE','Chile',12,'SA',-30.00,-71.00,112,'N'),
  ('ZS','South Africa',38,'AF',-29.07,22.63,462,'N');
INSERT INTO [country]([prefix],[name],[zone],[cont],[latitude],[longitude],[dxcc],[deleted],[Notes]) VALUES
  ('Y2','German Democratic Republic',14,'EU',52.00,12.50,229,'Y','Deleted 1990-10-03, now part of Germany.');

INSERT INTO [prefix]([new],[old]) VALUES
  ('K','K'),('K','W'),('K','N'),
  ('K','AA'),('K','AB'),('K','AC'),('K','AD'),('K','AE'),('K','AF'),('K','AG'),('K','AI'),('K','AJ'),('K','AK'),
  ('VE','VE'),('VE','VA'),('VE','VO'),('VE','VY'),
  ('KL','KL'),('KL','AL'),('KL','NL'),('KL','WL'),
  ('KH6','KH6'),('KH6','AH6'),('KH6','NH6'),('KH6','WH6'),('KH6','KH7'),
  ('KP4','KP4%'),('KP4','NP4%'),('KP4','WP4%'),('KP4','KP3%'),('KP4','NP3%'),('KP4','WP3%'),
  ('KP2','KP2%'),('KP2','NP2%'),('KP2','WP2%'),
  ('KH2','KH2%'),('KH2','AH2%'),('KH2','NH2%'),('KH2','WH2%'),
  ('XE','XE'),('XE','XA'),('XE','XB'),('XE','XC'),('XE','XD'),('XE','XF'),('XE','4A'),('XE','4B'),('XE','4C'),('XE','6D'),('XE','6E'),('XE','6F'),('XE','6G'),('XE','6H'),('XE','6I'),('XE','6J'),
  ('CO','CO'),('CO','CL'),('CO','CM'),('CO','T4'),
  ('C6','C6'),
  ('G','G'),('G','M'),('G','2E'),
  ('GM','GM'),('GM','MM'),('GM','2M'),
  ('GW','GW'),('GW','MW'),('GW','2W'),
  ('EI','EI'),('EI','EJ'),
  ('DL','DA'),('DL','DB'),('DL','DC'),('DL','DD'),('DL','DF'),('DL','DG'),('DL','DH'),('DL','DJ'),('DL','DK'),('DL','DL'),('DL','DM'),('DL','DO'),
  ('F','F'),
  ('EA','EA'),('EA','EB'),('EA','EC'),('EA','ED'),('EA','EE'),('EA','EF'),('EA','EG'),('EA','EH'),
  ('CT','CT'),('CT','CQ'),('CT','CR'),('CT','CS'),
  ('I','I'),
  ('PA','PA'),('PA','PB'),('PA','PC'),('PA','PD'),('PA','PE'),('PA','PF'),('PA','PG'),('PA','PH'),('PA','PI'),
  ('ON','ON'),('ON','OO'),('ON','OP'),('ON','OQ'),('ON','OR'),('ON','OS'),('ON','OT'),
  ('HB','HB'),
  ('OE','OE'),
  ('SP','SP'),('SP','SQ'),('SP','SN'),('SP','SO'),('SP','3Z'),('SP','HF'),
  ('SM','SM'),('SM','SA'),('SM','SE'),('SM','SK'),('SM','7S'),('SM','8S'),
  ('LA','LA'),('LA','LB'),('LA','LN'),
  ('OH','OH'),('OH','OF'),('OH','OG'),('OH','OI'),
  ('UA','R'),('UA','U'),('UA','RA'),('UA','UA'),
  ('UA9','R8'),('UA9','R9'),('UA9','R0'),('UA9','RA8'),('UA9','RA9'),('UA9','RA0'),('UA9','UA8'),('UA9','UA9'),('UA9','UA0'),
  ('JA','JA'),('JA','JE'),('JA','JF'),('JA','JG'),('JA','JH'),('JA','JI'),('JA','JJ'),('JA','JK'),('JA','JL'),('JA','JM'),('JA','JN'),('JA','JO'),('JA','JP'),('JA','JQ'),('JA','JR'),('JA','JS'),('JA','7K'),('JA','7L'),('JA','7M'),('JA','7N'),
  ('HL','HL'),('HL','DS'),('HL','DT'),('HL','6K'),('HL','6L'),('HL','6M'),('HL','6N'),
  ('BY','BY'),('BY','BA'),('BY','BD'),('BY','BG'),('BY','BH'),('BY','BI'),
  ('VK','VK'),
  ('ZL','ZL'),('ZL','ZM'),
  ('PY','PY'),('PY','PP'),('PY','PR'),('PY','PS'),('PY','PT'),('PY','PU'),('PY','ZV'),('PY','ZY'),('PY','ZZ'),
  ('LU','LU'),('LU','LO'),('LU','LP'),('LU','LQ'),('LU','LR'),('LU','LS'),('LU','LT'),('LU','LV'),('LU','LW'),
  ('CE','CE'),('CE','CA'),('CE','CB'),('CE','CC'),('CE','CD'),('CE','XQ'),('CE','XR'),('CE','3G'),
  ('ZS','ZS'),('ZS','ZR'),('ZS','ZT'),('ZS','ZU');

INSERT INTO [state]([id],[name],[latitude],[longitude]) VALUES
  ('AK','Alaska',61.37,-152.40),
  ('AL','Alabama',32.81,-86.79),
  ('AR','Arkansas',34.97,-92.37),
  ('AZ','Arizona',33.73,-111.43),
  ('CA','California',36.12,-119.68),
  ('CO','Colorado',39.06,-105.31),
  ('CT','Connecticut',41.60,-72.76),
  ('DE','Delaware',39.32,-75.51),
  ('FL','Florida',27.77,-81.69),
  ('GA','Georgia',33.04,-83.64),
  ('HI','Hawaii',21.09,-157.50),
  ('IA','Iowa',42.01,-93.21),
  ('ID','Idaho',44.24,-114.48),
  ('IL','Illinois',40.35,-88.99),
  ('IN','Indiana',39.85,-86.26),
  ('KS','Kansas',38.53,-96.73),
  ('KY','Kentucky',37.67,-84.67),
  ('LA','Louisiana',31.17,-91.87),
  ('MA','Massachusetts',42.23,-71.53),
  ('MD','Maryland',39.06,-76.80),
  ('ME','Maine',44.69,-69.38),
  ('MI','Michigan',43.33,-84.54),
  ('MN','Minnesota',45.69,-93.90),
  ('MO','Missouri',38.46,-92.29),
  ('MS','Mississippi',32.74,-89.68),
  ('MT','Montana',46.92,-110.45),
  ('NC','North Carolina',35.63,-79.81),
  ('ND','North Dakota',47.53,-99.78),
  ('NE','Nebraska',41.13,-98.27),
  ('NH','New Hampshire',43.45,-71.56),
  ('NJ','New Jersey',40.30,-74.52),
  ('NM','New Mexico',34.84,-106.25),
  ('NV','Nevada',38.31,-117.06),
  ('NY','New York',42.17,-74.95),
  ('OH','Ohio',40.39,-82.76),
  ('OK','Oklahoma',35.57,-96.93),
  ('OR','Oregon',44.57,-122.07),
  ('PA','Pennsylvania',40.59,-77.21),
  ('RI','Rhode Island',41.68,-71.51),
  ('SC','South Carolina',33.86,-80.95),
  ('SD','South Dakota',44.30,-99.44),
  ('TN','Tennessee',35.75,-86.69),
  ('TX','Texas',31.05,-97.56),
  ('UT','Utah',40.15,-111.86),
  ('VA','Virginia',37.77,-78.17),
  ('VT','Vermont',44.05,-72.71),
  ('WA','Washington',47.40,-121.49),
  ('WI','Wisconsin',44.27,-89.62),
  ('WV','West Virginia',38.49,-80.95),
  ('WY','Wyoming',42.76,-107.30);

INSERT INTO [county]([state],[name],[latitude],[longitude]) VALUES
  ('TX','Harris',29.86,-95.39),
  ('TX','Dallas',32.77,-96.78),
  ('TX','Travis',30.33,-97.78),
  ('TX','Bexar',29.45,-98.52),
  ('TX','Tarrant',32.77,-97.29),
  ('CA','Los Angeles',34.32,-118.22),
  ('CA','San Diego',33.03,-116.74),
  ('CA','Orange',33.70,-117.76),
  ('CA','Sacramento',38.45,-121.34),
  ('CA','San Francisco',37.76,-122.44),
  ('FL','Miami-Dade',25.61,-80.50),
  ('FL','Orange',28.51,-81.32),
  ('FL','Hillsborough',27.91,-82.35),
  ('FL','Duval',30.33,-81.66),
  ('FL','Pinellas',27.90,-82.74),
  ('CT','Hartford',41.81,-72.73),
  ('AZ','Maricopa',33.35,-112.49);

INSERT INTO [modes]([name],[RCV],[SNT]) VALUES
  ('SSB',59,59),
  ('AM',59,59),
  ('FM',59,59),
  ('CW',599,599),
  ('RTTY',599,599),
  ('PSK31',599,599),
  ('FT8',-10,-10),
  ('FT4',-10,-10),
  ('JT65',-10,-10);

INSERT INTO [Contest]([Name],[Notes]) VALUES
  ('Winter Phone','Winter phone QSO party'),
  ('Summer Phone','Summer phone QSO party'),
  ('Sprint','Sprint contest');

INSERT INTO [members]([ten],[callsign],[name],[city],[state],[zipcode],[country],[status]) VALUES
  (10001,'K5ABC','Robert Smith','Houston','TX','77002','United States',0),
  (10002,'W6XYZ','Mary Jones','San Diego','CA','92101','United States',0),
  (10003,'N4QRS','James Brown','Orlando','FL','32801','United States',0),
  (10004,'KJ4LMB','Linda Brown','Orlando','FL','32801','United States',0),
  (10005,'VE3ABC','Paul Martin','Toronto','ON','','Canada',0),
  (10006,'G4ABC','Peter Wright','London','','','England',0),
  (10007,'W1OLD','Harold Green','Hartford','CT','06103','United States',2),
  (10008,'AA7XY','Susan Green','Phoenix','AZ','85004','United States',0);

INSERT INTO [DB95]([TENTEN],[CALLSIGN],[NAME],[QTH]) VALUES
  (10001,'K5ABC','Robert','TX'),
  (10002,'W6XYZ','Mary','CA'),
  (10003,'N4QRS','James','FL'),
  (10004,'KJ4LMB','Linda','FL'),
  (10005,'VE3ABC','Paul','Canada'),
  (10006,'G4ABC','Peter','England');

INSERT INTO [vp]([VP],[TENTEN]) VALUES
  (101,10001),
  (102,10003),
  (103,10006);

INSERT INTO [EPC]([callsign],[number]) VALUES
  ('K5ABC',1234),
  ('N4QRS',2345);

INSERT INTO [P070]([callsign],[number]) VALUES
  ('K5ABC',456),
  ('W6XYZ',345);

INSERT INTO [OMXYL]([Pair1],[Pair2]) VALUES
  (10003,10004),
  (10007,10008);

INSERT INTO [DXClusters]([NickName],[Address],[City],[State],[pkey]) VALUES
  ('Local','127.0.0.1:7300','This computer','Local',107);

INSERT INTO [zipcodes]([zip],[city],[state],[county],[latitude],[longitude],[country]) VALUES
  ('77002','Houston','TX','Harris',29.75,-95.36,'United States'),
  ('78701','Austin','TX','Travis',30.27,-97.74,'United States'),
  ('92101','San Diego','CA','San Diego',32.72,-117.16,'United States'),
  ('32801','Orlando','FL','Orange',28.54,-81.38,'United States'),
  ('06103','Hartford','CT','Hartford',41.77,-72.67,'United States'),
  ('85004','Phoenix','AZ','Maricopa',33.45,-112.07,'United States');

COMMIT;
