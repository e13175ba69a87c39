-- Stand-in schema of the JHCIS database (MySQL), for MariaDB here: only the tables and columns
-- that the two queries of Frm_RPST_TO_Text use. No rows.
CREATE TABLE IF NOT EXISTS person (
  pcucodeperson VARCHAR(5) NOT NULL,
  pid INT NOT NULL,
  fname VARCHAR(50),
  lname VARCHAR(50),
  idcard VARCHAR(13),
  PRIMARY KEY (pcucodeperson, pid)
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS cright (
  rightcode VARCHAR(2) NOT NULL PRIMARY KEY,
  mapright VARCHAR(4)
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS visit (
  visitno INT NOT NULL PRIMARY KEY,
  pid INT NOT NULL,
  visitdate DATE,
  timestart TIME,
  timeend TIME,
  rightcode VARCHAR(2),
  hosmain VARCHAR(5),
  money1 DECIMAL(10,2)
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS cdrugunitsell (
  unitsellcode VARCHAR(3) NOT NULL PRIMARY KEY,
  unitsellname VARCHAR(50)
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS cdrug (
  drugcode VARCHAR(10) NOT NULL PRIMARY KEY,
  drugcode24 VARCHAR(24),
  tcode VARCHAR(24),
  drugname VARCHAR(255),
  drugtype VARCHAR(2),
  chargeitem VARCHAR(2),
  unitsell VARCHAR(3)
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS visitdrug (
  visitno INT NOT NULL,
  drugcode VARCHAR(10) NOT NULL,
  dose VARCHAR(100),
  unit DECIMAL(7,2),
  realprice DECIMAL(10,2),
  PRIMARY KEY (visitno, drugcode)
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS visitdiag (
  visitno INT NOT NULL,
  diagcode VARCHAR(6) NOT NULL,
  conti CHAR(1),
  dxtype CHAR(2),
  doctordiag VARCHAR(13),
  dateupdate DATETIME,
  PRIMARY KEY (visitno, diagcode)
) DEFAULT CHARSET=utf8mb4;
