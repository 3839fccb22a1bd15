-- Stand-in for the host site's own tables that the messenger reads but never creates
-- (member, kt, doctor, bsbase, baselist): their schema and a few rows of made-up data.
-- The messenger creates its own eight tables itself at start (TableCreate).
-- Loading this file twice is harmless (CREATE TABLE IF NOT EXISTS, INSERT IGNORE).
--   mysql cs2002 < stubs/host-tables.sql
--
-- Made-up users and their plain passwords (user_pass holds the form shown; SHA256 and MD5 are
-- lower-case hex of the UTF-8 text, as passwordEncryption makes them):
--   admin / admin123  (SHA256)   kim  / kim123  (MD5)     lee  / lee123  (plain)
--   park  / park123   (SHA256)   choi / choi123 (MD5)     jung / jung123 (plain, stopped since 2023-12-31)

USE cs2002;

SET NAMES utf8mb4;

-- Staff users. Active while user_jungji (yyyyMMdd) is after today. user_part '9' = admin.
-- user_jinchal: doctor code for department 06, bsbase station for 11, else kt '19' + code.
CREATE TABLE IF NOT EXISTS member (
  user_id VARCHAR(50) NOT NULL PRIMARY KEY,
  user_name VARCHAR(50) NOT NULL DEFAULT '',
  user_pass VARCHAR(128) NOT NULL DEFAULT '',
  user_bu CHAR(2) NOT NULL DEFAULT '',
  user_jinchal VARCHAR(10) NOT NULL DEFAULT '',
  user_part CHAR(1) NOT NULL DEFAULT '0',
  user_jungji VARCHAR(8) NOT NULL DEFAULT '99991231',
  user_ymd VARCHAR(8) NOT NULL DEFAULT '',
  user_indate VARCHAR(14) NOT NULL DEFAULT '',
  user_inmanager VARCHAR(50) NOT NULL DEFAULT '',
  user_redate VARCHAR(14) NOT NULL DEFAULT '',
  user_upmanager VARCHAR(50) NOT NULL DEFAULT '',
  user_pwdate VARCHAR(14) NOT NULL DEFAULT '',
  KEY ix_member_bu (user_bu, user_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Code table: '18' + 2-character code = department, '19' + 2-character code = sub-department.
CREATE TABLE IF NOT EXISTS kt (
  kt_code VARCHAR(10) NOT NULL PRIMARY KEY,
  kt_myung VARCHAR(100) NOT NULL DEFAULT ''
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Doctors (sub-units of department 06). A row is valid from doctor_ymd until doctor_jungji
-- ('' = not stopped); the newest valid row of a code wins.
CREATE TABLE IF NOT EXISTS doctor (
  doctor_code VARCHAR(10) NOT NULL,
  doctor_myung VARCHAR(100) NOT NULL DEFAULT '',
  doctor_ymd VARCHAR(8) NOT NULL,
  doctor_jungji VARCHAR(8) NOT NULL DEFAULT '',
  PRIMARY KEY (doctor_code, doctor_ymd)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Stations (sub-units of department 11 use list bsb_index '1').
CREATE TABLE IF NOT EXISTS bsbase (
  bsb_index VARCHAR(5) NOT NULL,
  bsb_station VARCHAR(10) NOT NULL,
  bsb_stationname VARCHAR(100) NOT NULL DEFAULT '',
  PRIMARY KEY (bsb_index, bsb_station)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Generic (gubun, code) list. The messenger adds and updates its own rows here (one per
-- computer: heartbeat in bl_myung, alert flags in bl_etc1..5), so no rows are loaded.
CREATE TABLE IF NOT EXISTS baselist (
  bl_gubun VARCHAR(20) NOT NULL,
  bl_code VARCHAR(50) NOT NULL,
  bl_myung VARCHAR(100) NOT NULL DEFAULT '',
  bl_etc1 VARCHAR(100) NOT NULL DEFAULT '',
  bl_etc2 VARCHAR(100) NOT NULL DEFAULT '',
  bl_etc3 VARCHAR(100) NOT NULL DEFAULT '',
  bl_etc4 VARCHAR(100) NOT NULL DEFAULT '',
  bl_etc5 VARCHAR(100) NOT NULL DEFAULT '',
  PRIMARY KEY (bl_gubun, bl_code)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

INSERT IGNORE INTO kt (kt_code, kt_myung) VALUES
  ('1801', '원무과'),
  ('1802', '간호부'),
  ('1803', '영상의학과'),
  ('1806', '진료과'),
  ('1811', '병동'),
  ('1899', '부서없음'),
  ('1901', '접수'),
  ('1902', '수납'),
  ('1903', '보험심사'),
  ('1904', 'CT실'),
  ('1905', 'MRI실');

INSERT IGNORE INTO doctor (doctor_code, doctor_myung, doctor_ymd, doctor_jungji) VALUES
  ('01', '김민수', '20200101', ''),
  ('02', '이서연', '20210301', ''),
  ('03', '박지훈', '20150101', '20191231'),
  ('03', '최유진', '20200101', ''),
  ('04', '정하늘', '20990101', '');

INSERT IGNORE INTO bsbase (bsb_index, bsb_station, bsb_stationname) VALUES
  ('1', '01', '본관 3병동'),
  ('1', '02', '본관 4병동'),
  ('1', '03', '신관 5병동'),
  ('1', '04', '중환자실'),
  ('2', '01', '본관 주차장');

INSERT IGNORE INTO member (user_id, user_name, user_pass, user_bu, user_jinchal, user_part, user_jungji,
                           user_ymd, user_indate, user_inmanager, user_redate, user_upmanager, user_pwdate) VALUES
  ('admin', '관리자', '240be518fabd2724ddb6f04eeb1da5967448d7e831c08c8fa822809f74c720a9', '01', '01', '9', '99991231',
   '20200102', '20200102090000', 'system', '20240105103000', 'system', '20240105103000'),
  ('kim', '김지현', '98467a817e2ff8c8377c1bf085da7138', '02', '', '0', '99991231',
   '20210315', '20210315140000', 'admin', '20210315140000', 'admin', ''),
  ('lee', '이도윤', 'lee123', '06', '01', '0', '99991231',
   '20220110', '20220110083000', 'admin', '20230701120000', 'admin', '20230701120000'),
  ('park', '박서준', 'e855d633a5acb474e6156d8403e99235e9baf2cc23ba9515c7ef32ba9d5a2449', '11', '02', '0', '99991231',
   '20220601', '20220601100000', 'admin', '20220601100000', 'admin', ''),
  ('choi', '최하은', '092b4fd39de50f7e2bb0526d49877e16', '03', '04', '0', '99991231',
   '20230220', '20230220091500', 'admin', '20230220091500', 'admin', ''),
  ('jung', '정우성', 'jung123', '01', '02', '0', '20231231',
   '20190301', '20190301090000', 'admin', '20231231180000', 'admin', '');
