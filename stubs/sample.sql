-- Sample rows for a run of the example (load after db/schema.sql).
REPLACE INTO doctor (doctor_code, doctor_meonheo, doctor_jong, doctor_jungji) VALUES
  ('D001', '12345', '의사', ''),
  ('D002', '67890', '의사', '20230630');

REPLACE INTO jk (jk_code, jk_ymd, jk_ycode, jk_kormyung) VALUES
  ('STN10', '20230101', '645800440', '스틸녹스정10mg(구)'),
  ('STN10', '20240101', '645800440', '스틸녹스정10mg'),
  ('HAL025', '20240301', '643504350', '할시온정0.25mg'),
  ('PUR375', '20240201', '645301390', '푸링정37.5mg'),
  ('TYL500', '20240101', '643900710', '타이레놀정500mg');

REPLACE INTO drugrequiredcheck (drc_edicd, drc_productcd, drc_productnm) VALUES
  ('645800440', '8806458004401', '스틸녹스정10밀리그램(졸피뎀타르타르산염)'),
  ('643504350', '8806435043502', '할시온정0.25밀리그램(트리아졸람)'),
  ('642102570', '8806421025703', '자낙스정0.25밀리그램(알프라졸람)'),
  ('657800060', '8806578000604', '디아제팜정2밀리그램'),
  ('645301390', '8806453013905', '푸링정37.5밀리그램(펜터민염산염)');

-- 사업장 1 asks the PDS agent replacement on this machine.
REPLACE INTO pdsservice (ps_saup, ps_key, ps_ip) VALUES (1, 'SAMPLE-SERVICE-KEY', '127.0.0.1');
