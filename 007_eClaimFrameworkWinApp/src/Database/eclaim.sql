-- The program's tables, on MariaDB (lower-case names, utf8mb4).

-- part-004
CREATE TABLE IF NOT EXISTS m_diagnosis (
  ECLAIM_NO varchar(13) NOT NULL,
  HCODE varchar(255) NULL,
  CLASS varchar(50) NULL,
  SUBCLASS varchar(50) NULL,
  SEQ varchar(3) NULL,
  SDX1 varchar(50) NULL,
  SDX1_NAME varchar(255) NULL,
  DRDX varchar(50) NULL,
  DATEIN varchar(10) NULL,
  TIMEIN varchar(4) NULL,
  KEY (ECLAIM_NO)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m_12_registerdata (
  ID int NOT NULL AUTO_INCREMENT,
  HN varchar(255) NOT NULL,
  AN varchar(255) NULL,
  SEQ varchar(15) NULL,
  DATEADM varchar(10) NOT NULL,
  TIMEADM varchar(4) NULL,
  DATEDSC varchar(10) NULL,
  TIMEDSC varchar(4) NULL,
  PERSON_TYPE varchar(50) NULL,
  PID varchar(13) NULL,
  TITLE varchar(30) NULL,
  FNAME varchar(40) NULL,
  LNAME varchar(40) NULL,
  NAMEPAT varchar(110) NULL,
  DOB varchar(50) NULL,
  SEX varchar(1) NULL,
  WEIGHT varchar(50) NULL,
  MARRY_STATUS varchar(50) NULL,
  NATIONS varchar(3) NULL,
  OCCUPA varchar(4) NULL,
  HMAIN varchar(6) NULL,
  REFER_STATUS varchar(1) NULL,
  HMAIN_REFER_IN varchar(6) NULL,
  HMAIN_REFER_OUT varchar(6) NULL,
  DISCHS varchar(1) NULL,
  DISCHT varchar(1) NULL,
  STATUS varchar(1) NULL,
  INSCL varchar(3) NULL,
  UUC varchar(1) NULL,
  IDTYPE varchar(1) NULL,
  GOVCODE varchar(6) NULL,
  GOVNAME varchar(255) NULL,
  DOCNO varchar(30) NULL,
  OWNRIGHTPID varchar(13) NULL,
  OWNNAME varchar(255) NULL,
  PERMITNO varchar(30) NULL,
  SUBINSCL varchar(2) NULL,
  RELATE_INSCL varchar(1) NULL,
  HTYPE varchar(1) NULL,
  SVCTYPE varchar(1) NULL,
  IMPORTKEY varchar(20) NULL,
  PRIMARY KEY (ID)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m_12_diagnosis (
  ID varchar(11) NOT NULL,
  SUBCLASS varchar(50) NULL,
  DIAG varchar(50) NULL,
  DRDX varchar(50) NULL,
  SEQ int NULL,
  KEY (ID)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- DRG grouper (002): the reference tables com.drg51.dao.DRGDAOImpl loads, in the database the
-- grouper's MySQL settings name (com.drg51.constant.Constant: DRG4). The reference data itself is
-- not shipped.
CREATE DATABASE IF NOT EXISTS drg4 CHARACTER SET utf8mb4;

CREATE TABLE IF NOT EXISTS drg4.drg_c51i10 (
  code VARCHAR(10) NOT NULL,
  mdc VARCHAR(2) NOT NULL,
  pdc VARCHAR(10) NOT NULL,
  cc INT NULL,
  maincc VARCHAR(10) NULL,
  ccrow INT NULL,
  hiv_ax VARCHAR(10) NULL,
  trauma VARCHAR(2) NULL,
  sex CHAR(1) NULL,
  accpdx CHAR(1) NULL,
  ageduse CHAR(1) NULL,
  agemin INT NULL,
  agemax INT NULL,
  agedmin INT NULL,
  PRIMARY KEY (code, mdc, pdc)
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS drg4.drg_c51bmdc (
  code VARCHAR(10) NOT NULL,
  mdcmale VARCHAR(2) NULL,
  pdcmale VARCHAR(10) NULL,
  mdcfem VARCHAR(2) NULL,
  pdcfem VARCHAR(10) NULL,
  desc_ VARCHAR(255) NULL,
  PRIMARY KEY (code)
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS drg4.drg_c51ax (
  code VARCHAR(10) NOT NULL,
  ax VARCHAR(10) NOT NULL,
  cl FLOAT NULL,
  PRIMARY KEY (code, ax)
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS drg4.drg_c51proc (
  code VARCHAR(10) NOT NULL,
  orp VARCHAR(2) NOT NULL,
  orptype VARCHAR(2) NOT NULL,
  sex CHAR(1) NULL,
  site VARCHAR(10) NULL,
  procgr FLOAT NULL,
  pcpart FLOAT NULL,
  extlev FLOAT NULL,
  desc_ VARCHAR(255) NULL,
  drguse CHAR(1) NULL,
  mayun CHAR(1) NULL,
  PRIMARY KEY (code, orp, orptype)
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS drg4.drg_c51prpdc (
  code VARCHAR(10) NOT NULL,
  mdc VARCHAR(2) NOT NULL,
  pdc VARCHAR(10) NOT NULL,
  PRIMARY KEY (code, mdc, pdc)
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS drg4.drg_c51pcom (
  code VARCHAR(10) NOT NULL,
  desc_ VARCHAR(255) NULL,
  pdc VARCHAR(10) NULL,
  code1 VARCHAR(10) NOT NULL,
  desc1 VARCHAR(255) NULL,
  code2 VARCHAR(10) NOT NULL,
  desc2 VARCHAR(255) NULL,
  PRIMARY KEY (code, code1, code2)
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS drg4.drg_c51da (
  dagger VARCHAR(10) NOT NULL,
  asterisk VARCHAR(10) NOT NULL,
  pdx VARCHAR(10) NULL,
  sdx VARCHAR(10) NULL,
  PRIMARY KEY (dagger, asterisk)
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS drg4.drg_c51dc (
  mdc VARCHAR(2) NOT NULL,
  dc VARCHAR(4) NOT NULL,
  dccol FLOAT NULL,
  drgx FLOAT NULL,
  cname VARCHAR(255) NULL,
  PRIMARY KEY (mdc, dc)
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS drg4.drg_c51ccex (
  cc10 VARCHAR(10) NOT NULL,
  notfor10 VARCHAR(10) NOT NULL,
  PRIMARY KEY (cc10, notfor10)
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS drg4.drg_c51dcv (
  pdrg VARCHAR(5) NOT NULL,
  fdrg VARCHAR(5) NULL,
  PRIMARY KEY (pdrg)
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS drg4.drg_c51drg (
  mdc VARCHAR(2) NULL,
  dc VARCHAR(4) NULL,
  drg VARCHAR(5) NOT NULL,
  rw DOUBLE NULL,
  wtlos DOUBLE NULL,
  ot DOUBLE NULL,
  mdf DOUBLE NULL,
  drgname VARCHAR(255) NULL,
  PRIMARY KEY (drg)
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS drg4.drg_c51adjrw (
  adj VARCHAR(10) NOT NULL,
  dc VARCHAR(4) NOT NULL,
  caseadj VARCHAR(2) NOT NULL,
  dctype VARCHAR(2) NOT NULL,
  losot FLOAT NOT NULL,
  prw FLOAT NULL,
  PRIMARY KEY (adj, dc, caseadj, dctype, losot)
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS drg4.drg_c51cclm (
  ccrow INT NOT NULL,
  ccl TEXT NULL,
  PRIMARY KEY (ccrow)
) DEFAULT CHARSET=utf8mb4;
