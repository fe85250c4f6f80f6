-- The program's tables, on MariaDB (lower-case names, utf8mb4).
-- One CREATE TABLE IF NOT EXISTS per table the code reads or writes; columns and types from the
-- SQL and the typed DataSets (004 EclaimDS, ClaimFormDataSet). Business dates of the m_* tables are
-- text (yyyyMMdd, Buddhist era) as the code writes them; validity dates of the l_* tables are DATETIME
-- (bound as date parameters). Keys only where the code updates rows through a command builder.

CREATE TABLE IF NOT EXISTS `l_accessing_data` (
  `user` VARCHAR(100),
  `eclaim_no` VARCHAR(100)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `l_accpid` (
  `pid` VARCHAR(100)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `l_c40drg` (
  `drgname` VARCHAR(255),
  `drg` VARCHAR(100)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `l_cabreast` (
  `type` VARCHAR(100)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `l_caformula` (
  `caf_claimcode` VARCHAR(20),
  `cafname` VARCHAR(100),
  `capcode` VARCHAR(15),
  `cagcode` VARCHAR(10),
  `ca_type` VARCHAR(1),
  `caf_rate` DECIMAL(18,4),
  `caf_unit` VARCHAR(20),
  `dose` VARCHAR(50),
  `strength` VARCHAR(50),
  `strength_unit` VARCHAR(50),
  `input_type` VARCHAR(1),
  `startdate` DATETIME,
  `expdate` DATETIME,
  `totdose` VARCHAR(50),
  `totdose_unit` VARCHAR(50)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `l_cagroup` (
  `cagcode` VARCHAR(10),
  `cagname` VARCHAR(100)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `l_caprotocol` (
  `capcode` VARCHAR(15),
  `capname` VARCHAR(255),
  `cagcode` VARCHAR(10)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `l_company_instlot` (
  `lot_no` VARCHAR(100),
  `company_id` VARCHAR(100),
  `model_id` VARCHAR(100)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `l_company_insttype` (
  `company_name` VARCHAR(255),
  `model_name` VARCHAR(255),
  `company_id` VARCHAR(100),
  `model_id` VARCHAR(100),
  `instcode` VARCHAR(100),
  `enabled` VARCHAR(100),
  `startdate` DATETIME,
  `enddate` DATETIME
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `l_config` (
  `configval` VARCHAR(100),
  `configkey` VARCHAR(100) NOT NULL,
  PRIMARY KEY (`configkey`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `l_confighcode` (
  `hcode` VARCHAR(100),
  `province_id` VARCHAR(100),
  `comuser` VARCHAR(100),
  `status` VARCHAR(100),
  `dateuse` VARCHAR(100)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `l_databaseversion` (
  `version` VARCHAR(100) NOT NULL,
  PRIMARY KEY (`version`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `l_demand` (
  `seq` INT,
  `name` VARCHAR(255),
  `maininscl` VARCHAR(10),
  `demand_claim` VARCHAR(10),
  `svctype` VARCHAR(1),
  `page6` VARCHAR(1),
  `page7` VARCHAR(1),
  `page8` VARCHAR(1),
  `oprefer_mode` VARCHAR(10),
  `startdate` DATETIME,
  `expdate` DATETIME
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `l_department` (
  `department_code` VARCHAR(100),
  `department_name` VARCHAR(255),
  `maininscl` VARCHAR(100),
  `used` VARCHAR(100)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `l_docter` (
  `doccode` VARCHAR(100),
  `docname` VARCHAR(255),
  `specialist` VARCHAR(100)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `l_drug` (
  `didstd` VARCHAR(100),
  `tradename` VARCHAR(255),
  `genericname` VARCHAR(255),
  `regno` VARCHAR(100),
  `companyname` VARCHAR(255),
  `strength` VARCHAR(100),
  `dosageform` VARCHAR(100),
  `unit` VARCHAR(100),
  `cost` DECIMAL(18,4),
  `grpcode` VARCHAR(100)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `l_drug_ca` (
  `didstd` VARCHAR(100)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `l_drug_catalog` (
  `hospdrugcode` VARCHAR(30),
  `productcat` VARCHAR(1),
  `tmtid` VARCHAR(30),
  `specprep` VARCHAR(3),
  `genericname` VARCHAR(255),
  `tradename` VARCHAR(255),
  `dsfcode` VARCHAR(100),
  `dosageform` VARCHAR(255),
  `strength` VARCHAR(255),
  `content` VARCHAR(255),
  `unitprice` DECIMAL(18,4),
  `distributor` VARCHAR(255),
  `manufacturer` VARCHAR(255),
  `ised` VARCHAR(2),
  `ndc24` VARCHAR(24),
  `packsize` VARCHAR(100),
  `packprice` DECIMAL(18,4),
  `updateflag` VARCHAR(1),
  `datechange` DATETIME,
  `dateupdate` DATETIME,
  `dateeffective` DATETIME,
  `filename` VARCHAR(50),
  `flag` VARCHAR(1)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `l_drug_dosageform` (
  `dosageform` VARCHAR(100)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `l_drug_group` (
  `grpname` VARCHAR(255),
  `grpcode` VARCHAR(100)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `l_drug_hosp` (
  `didstd` VARCHAR(100),
  `flag_hosp` VARCHAR(100),
  `workingcode` VARCHAR(100),
  `hcode` VARCHAR(100)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `l_drug_lornetro` (
  `didstd` VARCHAR(100),
  `tradename` VARCHAR(255),
  `regno` VARCHAR(100),
  `companyname` VARCHAR(255),
  `strength` VARCHAR(100),
  `dosageform` VARCHAR(100),
  `unit` VARCHAR(100),
  `genericname` VARCHAR(255),
  `grpcode` VARCHAR(100),
  `cost` DECIMAL(18,4)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `l_drugremark` (
  `flag` VARCHAR(100),
  `drug_remark_code` VARCHAR(100),
  `drug_remark_desc` VARCHAR(255)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `l_hcae_dw` (
  `code` VARCHAR(100),
  `desc_name` VARCHAR(255)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `l_hospital` (
  `province_id` VARCHAR(100),
  `hmain` VARCHAR(100),
  `subtype` VARCHAR(100),
  `hname` VARCHAR(255)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `l_hospital_register` (
  `hmain` VARCHAR(100),
  `hname` VARCHAR(255),
  `purchaseprovince` VARCHAR(100),
  `dateout_hmain` VARCHAR(100)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `l_hospitel` (
  `maininscl` VARCHAR(100),
  `enabled` VARCHAR(100),
  `code` VARCHAR(100),
  `name` VARCHAR(255),
  `hcode` VARCHAR(100),
  `hname` VARCHAR(255)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `l_icd09_chk` (
  `icd09` VARCHAR(100),
  `spc_code` VARCHAR(100),
  `validate_grp` VARCHAR(100),
  `code` VARCHAR(100),
  `type` VARCHAR(100),
  `gyear` VARCHAR(100)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `l_icd101` (
  `code` VARCHAR(100),
  `desc_r` VARCHAR(255),
  `valid` VARCHAR(100)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `l_icd10_chk` (
  `icd10` VARCHAR(100),
  `flag` VARCHAR(100),
  `spc_code` VARCHAR(100),
  `code` VARCHAR(100),
  `type` VARCHAR(100),
  `gyear` VARCHAR(100),
  `validate_grp` VARCHAR(100)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `l_icdcm` (
  `code` VARCHAR(20),
  `desc_r` VARCHAR(255),
  `valid` VARCHAR(1)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `l_inscl` (
  `inscl` VARCHAR(3),
  `inscl_short_name` VARCHAR(100),
  `maininscl` VARCHAR(10)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `l_inst_surgery_type` (
  `type` VARCHAR(100),
  `side` VARCHAR(100),
  `detail` VARCHAR(255),
  `instcode` VARCHAR(100)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `l_instrumentitem` (
  `code` VARCHAR(100),
  `name` VARCHAR(255),
  `unit` VARCHAR(100),
  `cost` DECIMAL(18,4),
  `choice` VARCHAR(100),
  `sn` VARCHAR(100),
  `flag1` VARCHAR(100),
  `maininscl` VARCHAR(100),
  `startdate` DATETIME,
  `expdate` DATETIME,
  `ptype` VARCHAR(100),
  `gyear` VARCHAR(100)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `l_intensive_care_units` (
  `code` VARCHAR(100),
  `name` VARCHAR(255),
  `startdate` DATETIME,
  `expdate` DATETIME,
  `maininscl` VARCHAR(100),
  `unit` VARCHAR(100),
  `cost` DECIMAL(18,4),
  `gyear` VARCHAR(100)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `l_labcat` (
  `maininscl` VARCHAR(10)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `l_laboratory` (
  `lab_id` VARCHAR(100),
  `lab_name` VARCHAR(255),
  `code` VARCHAR(100)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `l_lookupversion` (
  `version` VARCHAR(100) NOT NULL,
  PRIMARY KEY (`version`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `l_marital_status` (
  `mar_code` VARCHAR(100),
  `mar_name` VARCHAR(255)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `l_medical_supplies` (
  `code` VARCHAR(30),
  `name` VARCHAR(255),
  `unit` VARCHAR(50),
  `cost` DECIMAL(18,4),
  `editable` VARCHAR(1),
  `maininscl` VARCHAR(10),
  `startdate` DATETIME,
  `expdate` DATETIME
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `l_nation` (
  `nat_code` VARCHAR(100),
  `name_th` VARCHAR(255),
  `code_en` VARCHAR(100),
  `name_en` VARCHAR(255)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `l_ppcom` (
  `code` VARCHAR(100),
  `gyear` VARCHAR(100),
  `sex` VARCHAR(100),
  `name` VARCHAR(255),
  `ppgroup` VARCHAR(100),
  `titlename` VARCHAR(255),
  `cost` DECIMAL(18,4),
  `flag` VARCHAR(100),
  `startdate` DATETIME,
  `expdate` DATETIME,
  `codeorder` VARCHAR(100),
  `maininscl` VARCHAR(100),
  `unit` VARCHAR(100),
  `projectcode` VARCHAR(100)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `l_projectcode` (
  `code` VARCHAR(100),
  `name` VARCHAR(255),
  `maininscl` VARCHAR(100),
  `startdate` DATETIME,
  `expdate` DATETIME,
  `con_chk_icd10` VARCHAR(100),
  `con_chk_icd09` VARCHAR(100),
  `con_chk_oprefer` VARCHAR(1),
  `con_chk_speclaidiag` VARCHAR(1)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `l_province` (
  `province_name` VARCHAR(255),
  `lornetro_zonename` VARCHAR(255),
  `province_id` VARCHAR(100)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `l_relation` (
  `relation_flag` VARCHAR(1),
  `description` VARCHAR(255)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `l_serviceother` (
  `code` VARCHAR(100),
  `name` VARCHAR(255),
  `unit` VARCHAR(100),
  `cost` DECIMAL(18,4),
  `startdate` DATETIME,
  `expdate` DATETIME,
  `maininscl` VARCHAR(100),
  `gyear` VARCHAR(100)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `l_sev12` (
  `code` VARCHAR(100),
  `maininscl` VARCHAR(100),
  `expdate` DATETIME,
  `name` VARCHAR(255),
  `unit` VARCHAR(100),
  `cost` DECIMAL(18,4),
  `gyear` VARCHAR(100),
  `startdate` DATETIME,
  `flag` VARCHAR(100),
  `type_insert` VARCHAR(100),
  `labcode` VARCHAR(100),
  `tmltcode` VARCHAR(100),
  `tmltname` VARCHAR(255),
  `hcode_price` DECIMAL(18,4),
  `loinc` VARCHAR(100),
  `type_l` VARCHAR(100),
  `projectcode` VARCHAR(100)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `l_sev13` (
  `code` VARCHAR(100),
  `maininscl` VARCHAR(100),
  `startdate` DATETIME,
  `name` VARCHAR(255),
  `unit` VARCHAR(100),
  `cost` DECIMAL(18,4),
  `gyear` VARCHAR(100),
  `expdate` DATETIME,
  `flag` VARCHAR(100),
  `type_insert` VARCHAR(100),
  `labcode` VARCHAR(100),
  `tmltcode` VARCHAR(100),
  `tmltname` VARCHAR(255),
  `hcode_price` DECIMAL(18,4),
  `loinc` VARCHAR(100),
  `type_l` VARCHAR(100),
  `projectcode` VARCHAR(100)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `l_sev15` (
  `code` VARCHAR(100),
  `maininscl` VARCHAR(100),
  `startdate` DATETIME,
  `name` VARCHAR(255),
  `unit` VARCHAR(100),
  `cost` DECIMAL(18,4),
  `gyear` VARCHAR(100),
  `expdate` DATETIME,
  `flag` VARCHAR(100),
  `type_insert` VARCHAR(100),
  `labcode` VARCHAR(100),
  `tmltcode` VARCHAR(100),
  `tmltname` VARCHAR(255),
  `hcode_price` DECIMAL(18,4),
  `loinc` VARCHAR(100),
  `type_l` VARCHAR(100),
  `projectcode` VARCHAR(100)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `l_sev6` (
  `code` VARCHAR(100),
  `maininscl` VARCHAR(100),
  `expdate` DATETIME,
  `name` VARCHAR(255),
  `unit` VARCHAR(100),
  `cost` DECIMAL(18,4),
  `gyear` VARCHAR(100),
  `startdate` DATETIME,
  `flag` VARCHAR(100),
  `type_insert` VARCHAR(100),
  `labcode` VARCHAR(100),
  `tmltcode` VARCHAR(100),
  `tmltname` VARCHAR(255),
  `hcode_price` DECIMAL(18,4),
  `loinc` VARCHAR(100),
  `type_l` VARCHAR(100),
  `projectcode` VARCHAR(100)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `l_sev7` (
  `code` VARCHAR(100),
  `tmltcode` VARCHAR(100),
  `maininscl` VARCHAR(100),
  `expdate` DATETIME,
  `labcode` VARCHAR(100),
  `name` VARCHAR(255),
  `unit` VARCHAR(100),
  `cost` DECIMAL(18,4),
  `gyear` VARCHAR(100),
  `startdate` DATETIME,
  `flag` VARCHAR(100),
  `type_insert` VARCHAR(100),
  `tmltname` VARCHAR(255),
  `hcode_price` DECIMAL(18,4),
  `loinc` VARCHAR(100),
  `type_l` VARCHAR(100),
  `projectcode` VARCHAR(100)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `l_sev8` (
  `code` VARCHAR(100),
  `maininscl` VARCHAR(100),
  `expdate` DATETIME,
  `name` VARCHAR(255),
  `unit` VARCHAR(100),
  `cost` DECIMAL(18,4),
  `gyear` VARCHAR(100),
  `startdate` DATETIME,
  `flag` VARCHAR(100),
  `type_insert` VARCHAR(100),
  `labcode` VARCHAR(100),
  `tmltcode` VARCHAR(100),
  `tmltname` VARCHAR(255),
  `hcode_price` DECIMAL(18,4),
  `loinc` VARCHAR(100),
  `type_l` VARCHAR(100),
  `projectcode` VARCHAR(100)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `l_specialdiag` (
  `code` VARCHAR(100),
  `expdate` DATETIME,
  `name` VARCHAR(255),
  `unit` VARCHAR(100),
  `cost` DECIMAL(18,4),
  `choice` VARCHAR(100),
  `diaggroup` VARCHAR(100),
  `costtype` VARCHAR(100),
  `chk_cancer` VARCHAR(100),
  `flag1` VARCHAR(100),
  `startdate` DATETIME
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `l_titles` (
  `titlecode` VARCHAR(10),
  `titlename` VARCHAR(100)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `l_unaccpid` (
  `pid` VARCHAR(100)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `l_username` (
  `ontimes` VARCHAR(100),
  `username` VARCHAR(255),
  `aid` VARCHAR(100),
  `auth` VARCHAR(100),
  `passwords` VARCHAR(100),
  `isnormal` VARCHAR(100)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `l_validatedata` (
  `code_id` VARCHAR(100),
  `code_name` VARCHAR(255),
  `remarkdata` VARCHAR(255),
  `type_data` VARCHAR(100)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `l_warning_error` (
  `type` VARCHAR(100),
  `code` VARCHAR(100),
  `explain` VARCHAR(255)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `m_12_adp` (
  `id` VARCHAR(11),
  `code` VARCHAR(20),
  `type` VARCHAR(2),
  `qty` VARCHAR(4),
  `rate` VARCHAR(15),
  `cagcode` VARCHAR(10),
  `dose` VARCHAR(10),
  `ca_type` VARCHAR(1),
  `serialno` VARCHAR(24),
  `totcopay` DECIMAL(18,4),
  `use_status` VARCHAR(1),
  `status_anc` VARCHAR(1),
  `hct` VARCHAR(5),
  `totpay` DECIMAL(18,4),
  `qtyday` DECIMAL(18,4),
  `tmltcode` VARCHAR(20)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `m_12_aer` (
  `id` VARCHAR(11) NOT NULL,
  `aedate` VARCHAR(8),
  `aetime` VARCHAR(4),
  `aetype` VARCHAR(1),
  `refmaini` VARCHAR(9),
  `ireftype` VARCHAR(4),
  `refmaino` VARCHAR(9),
  `oreftype` VARCHAR(4),
  `ucae` VARCHAR(1),
  `emtype` VARCHAR(1),
  `authae` VARCHAR(12),
  `refer_no` VARCHAR(20),
  `aestatus` VARCHAR(1),
  `dalert` VARCHAR(8),
  `talert` VARCHAR(4),
  PRIMARY KEY (`id`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `m_12_diagnosis` (
  `id` VARCHAR(11),
  `subclass` VARCHAR(50),
  `diag` VARCHAR(50),
  `drdx` VARCHAR(50),
  `seq` INT
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `m_12_drug` (
  `id` VARCHAR(11),
  `did` VARCHAR(30),
  `didname` VARCHAR(255),
  `amount` VARCHAR(12),
  `drugpric` VARCHAR(14),
  `drugcost` VARCHAR(14),
  `didstd` VARCHAR(24),
  `unit` VARCHAR(20),
  `unit_pack` VARCHAR(20),
  `drugremark` VARCHAR(2),
  `pa_no` VARCHAR(10),
  `totcopay` DECIMAL(18,4),
  `use_status` VARCHAR(1),
  `totpay` DECIMAL(18,4),
  `sigcode` VARCHAR(50),
  `sigtext` VARCHAR(255)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `m_12_lvd` (
  `id` VARCHAR(11) NOT NULL,
  `seqlvd` VARCHAR(3) NOT NULL,
  `dateout` VARCHAR(8),
  `timeout` VARCHAR(4),
  `datein` VARCHAR(8),
  `timein` VARCHAR(4),
  `qtyday` VARCHAR(3),
  PRIMARY KEY (`id`, `seqlvd`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `m_12_procedures` (
  `id` VARCHAR(11),
  `subclass` VARCHAR(50),
  `procc` VARCHAR(50),
  `drproc` VARCHAR(50),
  `datein` VARCHAR(10),
  `timein` VARCHAR(4),
  `seq` INT
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `m_12_registerdata` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `hn` VARCHAR(255),
  `an` VARCHAR(255),
  `seq` VARCHAR(15),
  `dateadm` VARCHAR(10),
  `timeadm` VARCHAR(4),
  `datedsc` VARCHAR(10),
  `timedsc` VARCHAR(4),
  `person_type` VARCHAR(50),
  `pid` VARCHAR(13),
  `title` VARCHAR(30),
  `fname` VARCHAR(40),
  `lname` VARCHAR(40),
  `namepat` VARCHAR(110),
  `dob` VARCHAR(50),
  `sex` VARCHAR(1),
  `weight` VARCHAR(50),
  `marry_status` VARCHAR(50),
  `nations` VARCHAR(3),
  `occupa` VARCHAR(4),
  `hmain` VARCHAR(6),
  `refer_status` VARCHAR(1),
  `hmain_refer_in` VARCHAR(6),
  `hmain_refer_out` VARCHAR(6),
  `dischs` VARCHAR(1),
  `discht` VARCHAR(1),
  `status` VARCHAR(1),
  `inscl` VARCHAR(3),
  `uuc` VARCHAR(1),
  `idtype` VARCHAR(1),
  `govcode` VARCHAR(6),
  `govname` VARCHAR(255),
  `docno` VARCHAR(30),
  `ownrightpid` VARCHAR(13),
  `ownname` VARCHAR(255),
  `permitno` VARCHAR(30),
  `subinscl` VARCHAR(2),
  `relate_inscl` VARCHAR(1),
  `htype` VARCHAR(1),
  `svctype` VARCHAR(1),
  `importkey` VARCHAR(20),
  PRIMARY KEY (`id`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `m_12_serviceitem` (
  `id` VARCHAR(11) NOT NULL,
  `chrgitem` VARCHAR(2) NOT NULL,
  `amount` VARCHAR(255),
  PRIMARY KEY (`id`, `chrgitem`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- The 18-file import (frmImport18FileNew) fills these by column position and saves them through a
-- command builder, so the column order is the order of the fields it reads and the keys are its keys.
CREATE TABLE IF NOT EXISTS `m_18_diag` (
  `18fpid` VARCHAR(100) NOT NULL,
  `seq` VARCHAR(100) NOT NULL,
  `dateadm` VARCHAR(100) NOT NULL,
  `subclass` VARCHAR(100),
  `diag` VARCHAR(100) NOT NULL,
  PRIMARY KEY (`18fpid`, `seq`, `dateadm`, `diag`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `m_18_person` (
  `18fpid` VARCHAR(100) NOT NULL,
  `hn` VARCHAR(100),
  `pid` VARCHAR(100),
  `fname` VARCHAR(100),
  `lname` VARCHAR(100),
  `dob` VARCHAR(100),
  `sex` VARCHAR(100),
  `marry_status` VARCHAR(100),
  `nations` VARCHAR(100),
  `occupa` VARCHAR(100),
  PRIMARY KEY (`18fpid`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `m_18_proc` (
  `18fpid` VARCHAR(100) NOT NULL,
  `seq` VARCHAR(100) NOT NULL,
  `dateadm` VARCHAR(100) NOT NULL,
  `proc1` VARCHAR(100) NOT NULL,
  PRIMARY KEY (`18fpid`, `seq`, `dateadm`, `proc1`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `m_18_service` (
  `18fpid` VARCHAR(100) NOT NULL,
  `seq` VARCHAR(100) NOT NULL,
  `dateadm` VARCHAR(100) NOT NULL,
  `refer_status` VARCHAR(100),
  `hmain_refer_in` VARCHAR(100),
  `hmain_refer_out` VARCHAR(100),
  PRIMARY KEY (`18fpid`, `seq`, `dateadm`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `m_diagnosis` (
  `eclaim_no` VARCHAR(13),
  `hcode` VARCHAR(255),
  `class` VARCHAR(50),
  `subclass` VARCHAR(50),
  `sdx1` VARCHAR(50),
  `sdx1_name` VARCHAR(255),
  `drdx` VARCHAR(50),
  `datein` VARCHAR(10),
  `timein` VARCHAR(4),
  `seq` VARCHAR(3)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `m_drug` (
  `eclaim_no` VARCHAR(255),
  `hcode` VARCHAR(255),
  `didstd` VARCHAR(255),
  `didname` VARCHAR(255),
  `regno` VARCHAR(255),
  `dosageform` VARCHAR(255),
  `companyname` VARCHAR(255),
  `strength` VARCHAR(255),
  `unit` VARCHAR(255),
  `qty` VARCHAR(255),
  `cost` VARCHAR(255),
  `ratecost` VARCHAR(255),
  `totpay1` VARCHAR(255),
  `totcopay` VARCHAR(255),
  `grpcode` VARCHAR(255),
  `category` VARCHAR(255),
  `drug_remark_code` VARCHAR(255),
  `pa_no` VARCHAR(255),
  `seq` VARCHAR(255),
  `did` VARCHAR(255),
  `tmtid` VARCHAR(255),
  `sigcode` VARCHAR(255),
  `sigtext` VARCHAR(255)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `m_hc` (
  `eclaim_no` VARCHAR(50) NOT NULL,
  `hcode` VARCHAR(255),
  `hc_id` VARCHAR(100) NOT NULL,
  `unit` VARCHAR(50),
  `cost` VARCHAR(50),
  PRIMARY KEY (`eclaim_no`, `hc_id`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `m_hc_cabreast` (
  `eclaim_no` VARCHAR(11) NOT NULL,
  `hcode` VARCHAR(255),
  `ca_breast_name` VARCHAR(50) NOT NULL,
  `unit_cabreast` VARCHAR(50),
  `rate_cabreast` VARCHAR(50),
  `cost` VARCHAR(50),
  `capcode` VARCHAR(15),
  `cagcode` VARCHAR(10),
  `capname` VARCHAR(255),
  `cagname` VARCHAR(100),
  `cafname` VARCHAR(100),
  `unitname` VARCHAR(20),
  `payrate` VARCHAR(20),
  `dose` VARCHAR(50),
  `totdose` VARCHAR(50),
  `totdose_unit` VARCHAR(50),
  `strength` VARCHAR(50),
  `strength_unit` VARCHAR(50),
  `ca_type` VARCHAR(1),
  PRIMARY KEY (`eclaim_no`, `ca_breast_name`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `m_hc_ll` (
  `eclaim_no` VARCHAR(11) NOT NULL,
  `hcode` VARCHAR(100) NOT NULL,
  `ll_type` VARCHAR(1) NOT NULL,
  `protocolcode` VARCHAR(15),
  `cycle` VARCHAR(1),
  `price_cycle` VARCHAR(50),
  PRIMARY KEY (`eclaim_no`, `hcode`, `ll_type`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `m_hc_opheart` (
  `eclaim_no` VARCHAR(255),
  `hcode` VARCHAR(255),
  `opheart_name` VARCHAR(255),
  `cost` VARCHAR(255)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `m_instrument` (
  `eclaim_no` VARCHAR(11),
  `hcode` VARCHAR(255),
  `code` VARCHAR(255),
  `unit` VARCHAR(255),
  `qty` VARCHAR(50),
  `cost` VARCHAR(50),
  `ratecost` VARCHAR(50),
  `totpay1` VARCHAR(50),
  `totcopay` VARCHAR(50),
  `choice` VARCHAR(50),
  `hospitel` VARCHAR(255),
  `bi` VARCHAR(5),
  `name` VARCHAR(250),
  `use_status` VARCHAR(255),
  `seq` SMALLINT,
  `instrumentsn` VARCHAR(255),
  `qtyday` VARCHAR(3),
  `inst_type` VARCHAR(100),
  `announce_type` VARCHAR(100),
  `side` VARCHAR(100),
  `model_code` VARCHAR(100),
  `company_id` VARCHAR(100),
  `lot` VARCHAR(100),
  `company_name` VARCHAR(255),
  `model_name` VARCHAR(255)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `m_intensive_care_units` (
  `eclaim_no` VARCHAR(100),
  `hcode` VARCHAR(100),
  `code` VARCHAR(100),
  `name` VARCHAR(255),
  `unit` VARCHAR(100),
  `qty` VARCHAR(100),
  `cost` VARCHAR(100),
  `ratecost` VARCHAR(100),
  `totpay1` VARCHAR(100),
  `totcopay` VARCHAR(100),
  `hospitel` VARCHAR(100)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `m_laboratory` (
  `lab_status` VARCHAR(100),
  `lab_id` VARCHAR(100),
  `eclaim_no` VARCHAR(100),
  `hcode` VARCHAR(100),
  `createdate` VARCHAR(100),
  `createby` VARCHAR(100),
  `updatedate` VARCHAR(100),
  `updateby` VARCHAR(100)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `m_leaveday` (
  `eclaim_no` VARCHAR(11),
  `hcode` VARCHAR(255),
  `seq` VARCHAR(5),
  `dateout` VARCHAR(8),
  `timeout` VARCHAR(4),
  `datein` VARCHAR(8),
  `timein` VARCHAR(4),
  `leaveday` VARCHAR(3)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `m_medical_supplies` (
  `eclaim_no` VARCHAR(100),
  `hcode` VARCHAR(100),
  `code` VARCHAR(100),
  `name` VARCHAR(255),
  `unit` VARCHAR(100),
  `qty` VARCHAR(100),
  `cost` VARCHAR(100),
  `ratecost` VARCHAR(100),
  `totpay1` VARCHAR(100),
  `totcopay` VARCHAR(100),
  `use_status` VARCHAR(100),
  `seq` VARCHAR(100)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `m_ppcom` (
  `eclaim_no` VARCHAR(11),
  `hcode` VARCHAR(255),
  `gr_itemname` VARCHAR(255),
  `itemname` VARCHAR(255),
  `unit` VARCHAR(50),
  `cost` VARCHAR(50),
  `totpay` VARCHAR(50),
  `child_dob` DATETIME,
  `checkstatus` VARCHAR(50),
  `lmp` VARCHAR(100)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `m_procedures` (
  `eclaim_no` VARCHAR(11),
  `hcode` VARCHAR(255),
  `class` VARCHAR(50),
  `subclass` VARCHAR(50),
  `proc1` VARCHAR(50),
  `proc1_names` VARCHAR(255),
  `drproc` VARCHAR(50),
  `datein` VARCHAR(10),
  `timein` VARCHAR(4),
  `seq` VARCHAR(3)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `m_registerdata` (
  `eclaim_no` VARCHAR(100) NOT NULL,
  `hn` VARCHAR(100),
  `pid` VARCHAR(100),
  `titles` VARCHAR(100),
  `fname` VARCHAR(255),
  `lname` VARCHAR(255),
  `dob` VARCHAR(100),
  `marry_status` VARCHAR(100),
  `nations` VARCHAR(100),
  `occupa` VARCHAR(100),
  `hmain` VARCHAR(100),
  `prohmain` VARCHAR(100),
  `prozone` VARCHAR(100),
  `tran_id` VARCHAR(100),
  `an` VARCHAR(100),
  `dateadm` VARCHAR(100),
  `timeadm` VARCHAR(100),
  `filename_send` VARCHAR(255),
  `parent_eclaim_no` VARCHAR(100),
  `rep` VARCHAR(100),
  `person_type` VARCHAR(100),
  `svctype` VARCHAR(100),
  `demand_claim_opd` VARCHAR(100),
  `refercode` VARCHAR(100),
  `hmain_refer_in` VARCHAR(100),
  `sums_serviceitem` VARCHAR(100),
  `code_id` VARCHAR(100),
  `status` VARCHAR(100),
  `epac_id` VARCHAR(100),
  `datedsc` VARCHAR(100),
  `timedsc` VARCHAR(100),
  `los` VARCHAR(100),
  `sex` VARCHAR(100),
  `age` VARCHAR(100),
  `weight` VARCHAR(100),
  `discht` VARCHAR(100),
  `pdx` VARCHAR(100),
  `drg` VARCHAR(100),
  `rw` VARCHAR(100),
  `adjrw` VARCHAR(100),
  `source` VARCHAR(100),
  `filename` VARCHAR(255),
  `maininscl` VARCHAR(100),
  `hcode` VARCHAR(100),
  `idtype` VARCHAR(100),
  `age_mm` VARCHAR(100),
  `inscl` VARCHAR(100),
  `demand_claim_ipd` VARCHAR(100),
  `claimcode` VARCHAR(100),
  `projcode` VARCHAR(100),
  `refer_status` VARCHAR(100),
  `refer_in_cause` VARCHAR(100),
  `hmain_refer_out` VARCHAR(100),
  `refer_out_cause` VARCHAR(100),
  `dischs` VARCHAR(100),
  `uuc` VARCHAR(100),
  `aetype` VARCHAR(100),
  `aedate` VARCHAR(100),
  `aetime` VARCHAR(100),
  `datetimeadj` VARCHAR(100),
  `pdx_name` VARCHAR(255),
  `pdx_drdx` VARCHAR(100),
  `sums_hc` VARCHAR(100),
  `sums_ppcom` VARCHAR(100),
  `exportdate` VARCHAR(100),
  `attachfiles` VARCHAR(255),
  `appeal_type` VARCHAR(100),
  `docno` VARCHAR(100),
  `department_code` VARCHAR(100),
  `department_name` VARCHAR(255),
  `ownrightpid` VARCHAR(100),
  `ownname` VARCHAR(255),
  `relate_inscl` VARCHAR(100),
  `opdseq` VARCHAR(100),
  `contract_type` VARCHAR(100),
  `aestatus` VARCHAR(100),
  `alert_date` VARCHAR(100),
  `alert_time` VARCHAR(100),
  `notedate` VARCHAR(100),
  `hash` VARCHAR(255),
  `drg_lornetro` VARCHAR(100),
  `rw_lornetro` VARCHAR(100),
  `adjrw_lornetro` VARCHAR(100),
  `date_send` VARCHAR(100),
  `prov1` VARCHAR(100),
  `prov2` VARCHAR(100),
  `hmain2` VARCHAR(100),
  `htype` VARCHAR(100),
  `recno` VARCHAR(100),
  `resno` VARCHAR(100),
  PRIMARY KEY (`eclaim_no`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `m_serviceitem` (
  `eclaim_no` VARCHAR(13) NOT NULL,
  `hcode` VARCHAR(255),
  `servicetype` VARCHAR(1) NOT NULL,
  `sev01` VARCHAR(50),
  `sev02` VARCHAR(50),
  `sev03` VARCHAR(50),
  `sev04` VARCHAR(50),
  `sev05` VARCHAR(50),
  `sev06` VARCHAR(50),
  `sev07` VARCHAR(50),
  `sev08` VARCHAR(50),
  `sev09` VARCHAR(50),
  `sev10` VARCHAR(50),
  `sev11` VARCHAR(50),
  `sev12` VARCHAR(50),
  `sev13` VARCHAR(50),
  `sev14` VARCHAR(50),
  `sev15` VARCHAR(50),
  `sev16` VARCHAR(50),
  `sev17` VARCHAR(50),
  `sev18` VARCHAR(50),
  `sev19` VARCHAR(50),
  `sevppcom` VARCHAR(50),
  `charge_rf` VARCHAR(50),
  `charge_ohter` VARCHAR(50),
  `sumsall_1` VARCHAR(50),
  `charge_self` VARCHAR(50),
  `charge_rule` VARCHAR(50),
  `sumsall_2` VARCHAR(50),
  PRIMARY KEY (`eclaim_no`, `servicetype`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `m_serviceother` (
  `eclaim_no` VARCHAR(11),
  `hcode` VARCHAR(255),
  `code` VARCHAR(255),
  `unit` VARCHAR(50),
  `qty` VARCHAR(50),
  `cost` VARCHAR(50),
  `ratecost` VARCHAR(50),
  `totpay1` VARCHAR(50),
  `totcopay` VARCHAR(50),
  `name` VARCHAR(255),
  `day_morphine` VARCHAR(100)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `m_sev12` (
  `eclaim_no` VARCHAR(11),
  `hcode` VARCHAR(255),
  `code` VARCHAR(255),
  `name` VARCHAR(255),
  `unit` VARCHAR(50),
  `qty` VARCHAR(50),
  `cost` VARCHAR(50),
  `totalpay` VARCHAR(50),
  `totalpay1` VARCHAR(50),
  `ratecost` VARCHAR(50),
  `totpay1` VARCHAR(50),
  `totcopay` VARCHAR(50),
  `seq` VARCHAR(20)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `m_sev13` (
  `eclaim_no` VARCHAR(100),
  `hcode` VARCHAR(100),
  `code` VARCHAR(100),
  `name` VARCHAR(255),
  `unit` VARCHAR(100),
  `qty` VARCHAR(100),
  `cost` VARCHAR(100),
  `ratecost` VARCHAR(100),
  `totpay1` VARCHAR(100),
  `totcopay` VARCHAR(100),
  `seq` VARCHAR(100)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `m_sev15` (
  `eclaim_no` VARCHAR(100),
  `hcode` VARCHAR(100),
  `code` VARCHAR(100),
  `name` VARCHAR(255),
  `unit` VARCHAR(100),
  `qty` VARCHAR(100),
  `cost` VARCHAR(100),
  `ratecost` VARCHAR(100),
  `totpay1` VARCHAR(100),
  `totcopay` VARCHAR(100),
  `bi` VARCHAR(100),
  `seq` VARCHAR(100)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `m_sev6` (
  `eclaim_no` VARCHAR(11),
  `hcode` VARCHAR(255),
  `code` VARCHAR(255),
  `name` VARCHAR(255),
  `unit` VARCHAR(50),
  `qty` VARCHAR(50),
  `cost` VARCHAR(50),
  `totalpay` VARCHAR(50),
  `totalpay1` VARCHAR(50),
  `ratecost` VARCHAR(50),
  `totpay1` VARCHAR(50),
  `totcopay` VARCHAR(50),
  `child_dob` DATETIME,
  `status1` VARCHAR(20),
  `hct` VARCHAR(20),
  `seq` VARCHAR(20)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `m_sev7` (
  `eclaim_no` VARCHAR(11),
  `hcode` VARCHAR(255),
  `code` VARCHAR(255),
  `name` VARCHAR(255),
  `unit` VARCHAR(50),
  `qty` VARCHAR(50),
  `cost` VARCHAR(50),
  `totalpay` VARCHAR(50),
  `totalpay1` VARCHAR(50),
  `ratecost` VARCHAR(50),
  `totpay1` VARCHAR(50),
  `totcopay` VARCHAR(50),
  `child_dob` DATETIME,
  `status1` VARCHAR(20),
  `hct` VARCHAR(20),
  `mcv` VARCHAR(20),
  `check_result` VARCHAR(20),
  `labcode` VARCHAR(255),
  `tmltcode` VARCHAR(20),
  `tmltname` VARCHAR(255),
  `hcode_price` VARCHAR(50),
  `loinc` VARCHAR(50),
  `type_l` VARCHAR(20),
  `seq` VARCHAR(20)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `m_sev8` (
  `eclaim_no` VARCHAR(11),
  `hcode` VARCHAR(255),
  `code` VARCHAR(255),
  `name` VARCHAR(255),
  `unit` VARCHAR(50),
  `qty` VARCHAR(50),
  `cost` VARCHAR(50),
  `totalpay` VARCHAR(50),
  `totalpay1` VARCHAR(50),
  `ratecost` VARCHAR(50),
  `totpay1` VARCHAR(50),
  `totcopay` VARCHAR(50),
  `child_dob` DATETIME,
  `status1` VARCHAR(20),
  `hct` VARCHAR(20),
  `seq` VARCHAR(20)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `m_specialdiag` (
  `eclaim_no` VARCHAR(255),
  `hcode` VARCHAR(255),
  `diaggroup` VARCHAR(255),
  `code` VARCHAR(255),
  `diagname` VARCHAR(255),
  `unit` VARCHAR(255),
  `qty` VARCHAR(255),
  `cost` VARCHAR(255),
  `ratecost` VARCHAR(255),
  `totpay1` VARCHAR(255),
  `totcopay` VARCHAR(255),
  `choice` VARCHAR(50)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `m_sum_oprefer` (
  `eclaim_no` VARCHAR(100),
  `hcode` VARCHAR(100),
  `tran_id` VARCHAR(100)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `m_sum_subfund` (
  `eclaim_no` VARCHAR(100),
  `item_code` VARCHAR(100),
  `item_req_qty` VARCHAR(100),
  `totl_amt` VARCHAR(100),
  `item_pay_qty` VARCHAR(100),
  `act_amt` VARCHAR(100),
  `deny` VARCHAR(100),
  `tran_id` VARCHAR(100),
  `fund_type` VARCHAR(100),
  `ipacc` VARCHAR(100),
  `hcode` VARCHAR(100),
  `sub_fund` VARCHAR(100),
  `total_rate` VARCHAR(100),
  `ps_af` VARCHAR(100),
  `adjrw_lornetro` VARCHAR(100),
  `pre_payment_rate` VARCHAR(100),
  `pre_payment_act_amt` VARCHAR(100),
  `point` VARCHAR(100),
  `item_source` VARCHAR(100),
  `fund_af` VARCHAR(100),
  `cancel_payment` VARCHAR(100),
  `charge_rule` VARCHAR(100),
  `expense_amt` VARCHAR(100)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `m_sumfund` (
  `eclaim_no` VARCHAR(100) NOT NULL,
  `charge_rule` VARCHAR(100),
  `ipacc` VARCHAR(100),
  `filename_send` VARCHAR(255),
  `fund_af` VARCHAR(100),
  `sub_fund` VARCHAR(100),
  `aen` VARCHAR(100),
  `rf` VARCHAR(100),
  `bf` VARCHAR(100),
  `chk` VARCHAR(100),
  `maininscl_af` VARCHAR(100),
  `pa` VARCHAR(100),
  `rg1` VARCHAR(100),
  `rg2` VARCHAR(100),
  `hmain3` VARCHAR(100),
  `da` VARCHAR(100),
  `charge_cost` VARCHAR(100),
  `self_cost` VARCHAR(100),
  `sums_total_rate` VARCHAR(100),
  `ps_af` VARCHAR(100),
  `ps_af_rate` VARCHAR(100),
  `sums_pre_net_salary` VARCHAR(100),
  `rate` VARCHAR(100),
  `sums_salary` VARCHAR(100),
  `sums_net_salary` VARCHAR(100),
  `sums_iphc` VARCHAR(100),
  `sums_ophc` VARCHAR(100),
  `sums_opae` VARCHAR(100),
  `sums_ipnb` VARCHAR(100),
  `sums_ippuc` VARCHAR(100),
  `sums_ip3sss` VARCHAR(100),
  `sums_ip7sss` VARCHAR(100),
  `sums_carae` VARCHAR(100),
  `sums_caref` VARCHAR(100),
  `sums_caref_puc` VARCHAR(100),
  `sums_opinst` VARCHAR(100),
  `sums_inst` VARCHAR(100),
  `sums_ipaec` VARCHAR(100),
  `sums_ipaer` VARCHAR(100),
  `sums_ipinrgc` VARCHAR(100),
  `sums_ipinrgr` VARCHAR(100),
  `sums_ipinspsn` VARCHAR(100),
  `sums_ipprcc` VARCHAR(100),
  `sums_ipprcc_puc` VARCHAR(100),
  `sums_cataract` VARCHAR(100),
  `expense_amt` VARCHAR(100),
  `sums_catinst` VARCHAR(100),
  `sums_dmisrc` VARCHAR(100),
  `sums_rcuhosc` VARCHAR(100),
  `sums_rcuhosr` VARCHAR(100),
  `sums_llop` VARCHAR(100),
  `sums_llrgc` VARCHAR(100),
  `sums_llrgr` VARCHAR(100),
  `sums_lp` VARCHAR(100),
  `sums_cost` VARCHAR(100),
  `claim_from` VARCHAR(100),
  `sums_stroke_drug` VARCHAR(100),
  `deny_hc` VARCHAR(100),
  `deny_ae` VARCHAR(100),
  `deny_inst` VARCHAR(100),
  `deny_ip` VARCHAR(100),
  `deny_dmis` VARCHAR(100),
  `expense_amt_prov` VARCHAR(100),
  `expense_amt_hosp` VARCHAR(100),
  `sums_expense_amt_dmisrc` VARCHAR(100),
  `sums_expense_amt_ruchosc` VARCHAR(100),
  `sums_expense_amt_ruchosr` VARCHAR(100),
  `hcode_type` VARCHAR(100),
  `hmain2_type` VARCHAR(100),
  `dmis_af` VARCHAR(100),
  `hc_id` VARCHAR(100),
  `cost` VARCHAR(100),
  `sums_item` VARCHAR(100),
  `modi_cost` VARCHAR(100),
  `opref` VARCHAR(100),
  `claim_net` VARCHAR(100),
  `sums_case` VARCHAR(100),
  `lt16` VARCHAR(100),
  `gt16` VARCHAR(100),
  `sums_ophc_01` VARCHAR(100),
  `sums_ophc_02` VARCHAR(100),
  `sums_ophc_03` VARCHAR(100),
  `sums_ophc_04` VARCHAR(100),
  `sums_ophc_05` VARCHAR(100),
  `sums_ophc_06` VARCHAR(100),
  `sums_ophc_07` VARCHAR(100),
  `sums_ophc_08` VARCHAR(100),
  `pay_by` VARCHAR(100),
  `pay_net` VARCHAR(100),
  `deny_op` VARCHAR(100),
  `deny_pa` VARCHAR(100),
  `deny_ot` VARCHAR(100),
  `service_type` VARCHAR(100),
  `hcode_send` VARCHAR(100),
  `sums_ip` VARCHAR(100),
  `sums_op` VARCHAR(100),
  `sums_pa` VARCHAR(100),
  `sums_ot` VARCHAR(100),
  `sums_ipssi` VARCHAR(100),
  `sums_aeinst` VARCHAR(100),
  `sums_trm` VARCHAR(100),
  `sums_trw` VARCHAR(100),
  `sums_srt` VARCHAR(100),
  `sums_agency` VARCHAR(100),
  `ccuf` VARCHAR(100),
  `ca_type` VARCHAR(100),
  `charge_cost_ndrug` VARCHAR(100),
  `charge_cost_drug` VARCHAR(100),
  `adjrw_cal` VARCHAR(100),
  `sums_drug` VARCHAR(100),
  PRIMARY KEY (`eclaim_no`)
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

-- part-a1
-- The registration screens' lookups and the search screens (ClsBusiness.7).
CREATE TABLE IF NOT EXISTS `l_appeal_reason` (
  `reason_id` VARCHAR(10),
  `reason_name` VARCHAR(255),
  `maininscl` VARCHAR(10)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `l_occupation` (
  `occ_code` VARCHAR(4),
  `occ_name` VARCHAR(255)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Leukemia/lymphoma types and their protocols; ptype I (in-patient), O (out-patient), B (both).
CREATE TABLE IF NOT EXISTS `l_ll_type` (
  `ll_type` VARCHAR(1),
  `ll_name` VARCHAR(255),
  `ptype` VARCHAR(1)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `l_ll_protocol` (
  `ll_type` VARCHAR(1),
  `protocolcode` VARCHAR(15),
  `ptype` VARCHAR(1)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- The in-patient screen's service types; seq is the box's index.
CREATE TABLE IF NOT EXISTS `l_demand_ipd` (
  `seq` INT,
  `name` VARCHAR(255),
  `maininscl` VARCHAR(10),
  `svctype` VARCHAR(1),
  `startdate` DATETIME,
  `expdate` DATETIME
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `l_caradio` (
  `car_claimcode` VARCHAR(20),
  `car_name` VARCHAR(255),
  `car_unit` VARCHAR(20),
  `car_rate` DECIMAL(18,4),
  `cagcode` VARCHAR(10),
  `ca_type` VARCHAR(1),
  `startdate` DATETIME,
  `expdate` DATETIME
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

