-- The program's tables, on MariaDB (lower-case names, utf8mb4).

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
