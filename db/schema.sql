-- The tables and columns that ICVIEWSMRY reads. Branch and location codes are numeric:
-- the screen puts them unquoted into IN(...).
CREATE TABLE IF NOT EXISTS branch (
  brancode INT NOT NULL PRIMARY KEY,
  brandesc VARCHAR(60)
);
CREATE TABLE IF NOT EXISTS icloca (
  brancode INT NOT NULL,
  locacode INT NOT NULL,
  locadesc VARCHAR(60),
  iscancel INT DEFAULT 0,
  PRIMARY KEY (brancode, locacode)
);
CREATE TABLE IF NOT EXISTS icitemctrl (
  ctrlcode VARCHAR(20) NOT NULL PRIMARY KEY
);
CREATE TABLE IF NOT EXISTS icitembrands (
  brandcode VARCHAR(20) NOT NULL PRIMARY KEY,
  branddesc VARCHAR(60)
);
CREATE TABLE IF NOT EXISTS icitems (
  itemcode VARCHAR(30) NOT NULL PRIMARY KEY,
  itemdesc VARCHAR(120),
  brandcode VARCHAR(20),
  pkngunit VARCHAR(20),
  ctrlcode VARCHAR(20)
);
CREATE TABLE IF NOT EXISTS ictran (
  brancode INT NOT NULL,
  locacode INT NOT NULL,
  itemcode VARCHAR(30) NOT NULL,
  vochtype VARCHAR(10) NOT NULL,
  vochdate DATE NOT NULL,
  qty DECIMAL(18,4),
  qtydsp DECIMAL(18,4),
  costrate DECIMAL(18,4),
  costamnt DECIMAL(18,4),
  drcrsign INT,
  iscancel INT DEFAULT 0,
  stcktran INT DEFAULT 1,
  KEY (itemcode, vochdate)
);
