-- The tables that the PDS screens read and write (MariaDB / MySQL).

-- Doctors: licence number, licence type, and the day practice stopped (yyyyMMdd, '' while active).
CREATE TABLE IF NOT EXISTS doctor (
  doctor_code    VARCHAR(20) NOT NULL DEFAULT '',
  doctor_meonheo VARCHAR(20) NOT NULL DEFAULT '',
  doctor_jong    VARCHAR(10) NOT NULL DEFAULT '',
  doctor_jungji  VARCHAR(8)  NOT NULL DEFAULT '',
  PRIMARY KEY (doctor_code)
) DEFAULT CHARSET = utf8mb4;

-- In-house drugs, one row per drug code and price date; jk_ycode is the EDI code.
CREATE TABLE IF NOT EXISTS jk (
  jk_code     VARCHAR(20)  NOT NULL DEFAULT '',
  jk_ymd      VARCHAR(8)   NOT NULL DEFAULT '',
  jk_ycode    VARCHAR(20)  NOT NULL DEFAULT '',
  jk_kormyung VARCHAR(200) NOT NULL DEFAULT '',
  PRIMARY KEY (jk_code, jk_ymd),
  KEY (jk_ycode, jk_ymd)
) DEFAULT CHARSET = utf8mb4;

-- Drugs whose prescription requires the medication-history lookup.
CREATE TABLE IF NOT EXISTS drugrequiredcheck (
  drc_edicd     VARCHAR(20)  NOT NULL DEFAULT '',
  drc_productcd VARCHAR(20)  NOT NULL DEFAULT '',
  drc_productnm VARCHAR(200) NOT NULL DEFAULT '',
  PRIMARY KEY (drc_edicd)
) DEFAULT CHARSET = utf8mb4;

-- Failed calls to the PDS service; pfl_datetime is yyyyMMddHHmmss.
CREATE TABLE IF NOT EXISTS pdsfaillog (
  pfl_auto     INT          NOT NULL AUTO_INCREMENT,
  pfl_gubun    INT          NOT NULL DEFAULT 0,
  pfl_edicode  VARCHAR(20)  NOT NULL DEFAULT '',
  pfl_memo     VARCHAR(1000) NOT NULL DEFAULT '',
  pfl_saup     VARCHAR(10)  NOT NULL DEFAULT '',
  pfl_chart    VARCHAR(20)  NOT NULL DEFAULT '',
  pfl_jinchal  VARCHAR(20)  NOT NULL DEFAULT '',
  pfl_user     VARCHAR(50)  NOT NULL DEFAULT '',
  pfl_computer VARCHAR(100) NOT NULL DEFAULT '',
  pfl_datetime CHAR(14)     NOT NULL DEFAULT '',
  pfl_etc1     VARCHAR(200) NOT NULL DEFAULT '',
  pfl_etc2     VARCHAR(200) NOT NULL DEFAULT '',
  pfl_etc3     VARCHAR(200) NOT NULL DEFAULT '',
  PRIMARY KEY (pfl_auto)
) DEFAULT CHARSET = utf8mb4;

-- Base settings of the clinic program: one value per code (e.g. PDS = 사용안함).
CREATE TABLE IF NOT EXISTS baselist (
  bl_code  VARCHAR(50)  NOT NULL DEFAULT '',
  bl_value VARCHAR(200) NOT NULL DEFAULT '',
  PRIMARY KEY (bl_code)
) DEFAULT CHARSET = utf8mb4;

-- The PDS service per 사업장 (1, 2, ...): its service key and the address of its local agent.
CREATE TABLE IF NOT EXISTS pdsservice (
  ps_saup INT          NOT NULL,
  ps_key  VARCHAR(200) NOT NULL DEFAULT '',
  ps_ip   VARCHAR(100) NOT NULL DEFAULT '',
  PRIMARY KEY (ps_saup)
) DEFAULT CHARSET = utf8mb4;

-- Users who turned the PDS service off, and when (yyyyMMddHHmmss).
CREATE TABLE IF NOT EXISTS pdsnouse (
  pnu_id       VARCHAR(50) NOT NULL DEFAULT '',
  pnu_datetime CHAR(14)    NOT NULL DEFAULT '',
  PRIMARY KEY (pnu_id)
) DEFAULT CHARSET = utf8mb4;
