-- Award tables of Win1010.db. AwardInit runs this text when the table 10x_bar is missing.
-- Each row is one contact claimed for the award: ctxdate is the contact date, submitted is 1 once
-- sent, submitdate the day it was sent (yyyy-MM-dd) and reckey the pkey of the log row.
-- qth holds the state for US contacts, else the country.
CREATE TABLE IF NOT EXISTS [10x_bar]([pkey] INTEGER PRIMARY KEY AUTOINCREMENT,[tenten] INTEGER DEFAULT 0,
  [callsign] VARCHAR(10),[name] VARCHAR(15),[qth] VARCHAR(50),[ctxdate] DATETIME,
  [submitted] INTEGER DEFAULT 0,[submitdate] DATETIME,[reckey] INTEGER DEFAULT 0);
CREATE TABLE IF NOT EXISTS [cw_bar]([pkey] INTEGER PRIMARY KEY AUTOINCREMENT,[tenten] INTEGER DEFAULT 0,
  [callsign] VARCHAR(10),[name] VARCHAR(15),[qth] VARCHAR(50),[ctxdate] DATETIME,
  [submitted] INTEGER DEFAULT 0,[submitdate] DATETIME,[reckey] INTEGER DEFAULT 0);
CREATE TABLE IF NOT EXISTS [m_bar]([pkey] INTEGER PRIMARY KEY AUTOINCREMENT,[tenten] INTEGER DEFAULT 0,
  [callsign] VARCHAR(10),[name] VARCHAR(15),[qth] VARCHAR(50),[ctxdate] DATETIME,
  [submitted] INTEGER DEFAULT 0,[submitdate] DATETIME,[reckey] INTEGER DEFAULT 0);
CREATE TABLE IF NOT EXISTS [vp_bar]([pkey] INTEGER PRIMARY KEY AUTOINCREMENT,[vp] INTEGER DEFAULT 0,
  [tenten] INTEGER DEFAULT 0,[callsign] VARCHAR(10),[name] VARCHAR(15),[qth] VARCHAR(50),[ctxdate] DATETIME,
  [submitted] INTEGER DEFAULT 0,[submitdate] DATETIME,[reckey] INTEGER DEFAULT 0);
CREATE TABLE IF NOT EXISTS [pfx_bar]([pkey] INTEGER PRIMARY KEY AUTOINCREMENT,[prefix] VARCHAR(10),
  [tenten] INTEGER DEFAULT 0,[callsign] VARCHAR(10),[name] VARCHAR(15),[qth] VARCHAR(50),[ctxdate] DATETIME,
  [submitted] INTEGER DEFAULT 0,[submitdate] DATETIME,[reckey] INTEGER DEFAULT 0);
CREATE TABLE IF NOT EXISTS [dig_bar]([pkey] INTEGER PRIMARY KEY AUTOINCREMENT,[tenten] INTEGER DEFAULT 0,
  [callsign] VARCHAR(10),[mode] VARCHAR(10),[name] VARCHAR(15),[qth] VARCHAR(50),[ctxdate] DATETIME,
  [submitted] INTEGER DEFAULT 0,[submitdate] DATETIME,[reckey] INTEGER DEFAULT 0);
CREATE TABLE IF NOT EXISTS [co_bar]([pkey] INTEGER PRIMARY KEY AUTOINCREMENT,[tenten] INTEGER DEFAULT 0,
  [callsign] VARCHAR(10),[name] VARCHAR(15),[state] VARCHAR(30),[county] VARCHAR(50),[ctxdate] DATETIME,
  [Submitted] INTEGER DEFAULT 0,[submitdate] DATETIME,[reckey] INTEGER DEFAULT 0);
CREATE TABLE IF NOT EXISTS [dx_bar]([pkey] INTEGER PRIMARY KEY AUTOINCREMENT,[tenten] INTEGER DEFAULT 0,
  [callsign] VARCHAR(10),[country] VARCHAR(50),[ctxdate] DATETIME,
  [submitted] INTEGER DEFAULT 0,[submitdate] DATETIME,[reckey] INTEGER DEFAULT 0);
