-- 008_BusinessLedger: ledger columns and tables read by Business.Ledger.* / Business.Master.*,
-- and the plainest seed rows (login office 1234567890, five users, insurers 131011 and 131029).
-- Loaded after db/schema.sql, which defines T2RYS01/03/04/05/08, T2JGY02, T0SKB01, T0CTR01,
-- T1MST04 and T1MST05 with the columns the given SQL uses.
SET NAMES utf8mb4;

-- ---------------------------------------------------------------- columns added to given tables
-- 利用者（資格情報）: 生年月日, 性別コード ('1' 男, '2' 女), 生活保護受給者フラグ ('1')
ALTER TABLE T2RYS01
  ADD COLUMN DB_BTH_YMD VARCHAR(8) NULL,
  ADD COLUMN DB_SEX_COD VARCHAR(1) NULL,
  ADD COLUMN DB_SHG_FLG VARCHAR(1) NULL;
-- 利用者↔事業所（利用サービス）: 作成(届出)年月日, 契約年月日
ALTER TABLE T2RYS05
  ADD COLUMN DB_STR_YMD VARCHAR(8) NULL,
  ADD COLUMN DB_KYK_YMD VARCHAR(8) NULL;
-- 住所地特例: 居所地区分 ('1' 住所地特例)
ALTER TABLE T2RYS08
  ADD COLUMN DB_JSY_KBN VARCHAR(1) NULL;
-- 事業所サービス: 特定事業所加算, 地域区分, 中山間地域等区分, 規模区分 ('2' 該当), 処遇改善加算 ('1' 届出あり)
ALTER TABLE T2JGY02
  ADD COLUMN DB_TKTJGS_KBN VARCHAR(2) NULL,
  ADD COLUMN DB_CIK_KBN VARCHAR(2) NULL,
  ADD COLUMN DB_CSK_KBN VARCHAR(2) NULL,
  ADD COLUMN DB_KIB_KBN VARCHAR(2) NULL,
  ADD COLUMN DB_SYG_FLG VARCHAR(1) NULL;
-- サービス種類: 種類支給限度額の対象 ('1')
ALTER TABLE T0CTR01
  ADD COLUMN DB_SYULMT_FLG VARCHAR(1) NULL;
-- サービスコード: 名称, 単位数, 単位数算定区分 ('01' 率, '08' 単位), 処遇改善加算率, 合成区分,
-- 感染症特例の基本報酬対象外 (0 以外), 処遇改善加算サービス ('1')
ALTER TABLE T1MST04
  ADD COLUMN DB_SVSRYK_KNJ VARCHAR(100) NULL,
  ADD COLUMN DB_TNI_SUU INT NULL,
  ADD COLUMN DB_TNISKT_KBN VARCHAR(2) NULL,
  ADD COLUMN DB_SYGRIT_SUU INT NULL,
  ADD COLUMN DB_GSI_KBN VARCHAR(1) NULL,
  ADD COLUMN DB_KNSTOK_KBN INT NULL,
  ADD COLUMN DB_SYG_FLG VARCHAR(1) NULL;
-- 総合事業サービスコード: 単位数, 算定回数上限
ALTER TABLE T1MST05
  ADD COLUMN DB_TNI_SUU INT NULL,
  ADD COLUMN DB_SGN_SUU INT NULL;

-- ---------------------------------------------------------------- new tables
-- 事業所
CREATE TABLE T2JGY01 (
  DB_JGS_BAN        VARCHAR(10)  NOT NULL,
  DB_JGS_KNJ        VARCHAR(100) NULL,      -- 事業所名
  DB_KYTSVPMAK_KBN  VARCHAR(2)   NULL,      -- 事業所種別（居宅サービス計画作成区分）
  PRIMARY KEY (DB_JGS_BAN)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_general_ci;

-- 介護支援専門員（所属事業所ごと）
CREATE TABLE T2JGY03 (
  DB_JGS_BAN  VARCHAR(10)  NOT NULL,
  DB_CCM_BAN  VARCHAR(8)   NOT NULL,
  DB_CCM_KNJ  VARCHAR(100) NULL,
  PRIMARY KEY (DB_JGS_BAN, DB_CCM_BAN)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_general_ci;

-- 利用者公費
CREATE TABLE T2RYS06 (
  DB_SEQ_BAN     INT        NOT NULL,
  DB_HBT_BAN     VARCHAR(2) NOT NULL,       -- 法別番号
  DB_FTS_BAN     VARCHAR(8) NULL,           -- 負担者番号
  DB_JKS_BAN     VARCHAR(7) NULL,           -- 受給者番号
  DB_KYF_PER     INT        NULL,           -- 給付率
  DB_HNFTN_GAK   INT        NULL,           -- 本人負担額
  DB_TKYSTA_YMD  VARCHAR(8) NULL,
  DB_TKYEND_YMD  VARCHAR(8) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_general_ci;

-- 保険者（6 桁）
CREATE TABLE T1HKN01 (
  DB_PWI_BAN     VARCHAR(6)   NOT NULL,
  DB_PWI_KNJ     VARCHAR(100) NULL,
  DB_TKYSTA_YMM  VARCHAR(6)   NOT NULL,
  DB_TKYEND_YMM  VARCHAR(6)   NOT NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_general_ci;

-- 保険者の支給限度額: サービス種類 '' は区分支給限度基準額、それ以外は種類支給限度基準額
CREATE TABLE T1HKN02 (
  DB_PWI_BAN        VARCHAR(6) NOT NULL,
  DB_SVSSYU_COD     VARCHAR(2) NOT NULL DEFAULT '',
  DB_YKGJTIKBN_COD  VARCHAR(2) NOT NULL,
  DB_LMT_TNI        BIGINT     NOT NULL,
  DB_TKYSTA_YMM     VARCHAR(6) NOT NULL,
  DB_TKYEND_YMM     VARCHAR(6) NOT NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_general_ci;

-- 居宅介護支援・介護予防支援のサービスコード検索条件: コードの全条件が画面の条件と一致すれば選ぶ
CREATE TABLE T1MST06 (
  DB_SVSSYU_COD  VARCHAR(2)  NOT NULL,
  DB_SVSKMK_COD  VARCHAR(4)  NOT NULL,
  DB_JKN_KMK     VARCHAR(40) NOT NULL,      -- 条件項目（CareSupportSearchCondition の項目名）
  DB_JKN_VAL     VARCHAR(10) NOT NULL       -- 条件値
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_general_ci;

-- 総合事業（AF）の保険者別地域単価: 給与区分 '70' は国の地域単価を使う
CREATE TABLE T1TNK01 (
  DB_PWI_BAN     VARCHAR(6) NOT NULL,
  DB_SVSSYU_COD  VARCHAR(2) NOT NULL,
  DB_CIK_KBN     VARCHAR(2) NOT NULL,
  DB_KYKSYB_COD  VARCHAR(2) NULL,
  DB_TNI_TNK     INT        NULL,           -- 単位単価 ×100
  DB_TKYSTA_YMD  VARCHAR(8) NOT NULL,
  DB_TKYEND_YMD  VARCHAR(8) NOT NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_general_ci;

-- ---------------------------------------------------------------- seed
-- 事業所: ログイン事業所 1234567890（43 / 46 / AF）と委託先 2345678901（43）
INSERT INTO T2JGY01 (DB_JGS_BAN, DB_JGS_KNJ, DB_KYTSVPMAK_KBN) VALUES
  ('1234567890', 'ケアプランセンターさくら', '1'),
  ('2345678901', '居宅介護支援センターみどり', '1');
INSERT INTO T2JGY02 (DB_JGS_BAN, DB_SVSSYU_COD, DB_SVSSYUKBN_COD, DB_TKYSTA_YMM, DB_TKYEND_YMM,
                     DB_TKTJGS_KBN, DB_CIK_KBN, DB_CSK_KBN, DB_KIB_KBN, DB_SYG_FLG) VALUES
  ('1234567890', '43', '1', '202001', '999912', '0', '5', '1', '1', '0'),
  ('1234567890', '46', '1', '202001', '999912', '0', '5', '1', '1', '0'),
  ('1234567890', 'AF', '1', '202001', '999912', '0', '5', '1', '1', '0'),
  ('2345678901', '43', '1', '202001', '999912', '0', '5', '1', '1', '0');
INSERT INTO T2JGY03 (DB_JGS_BAN, DB_CCM_BAN, DB_CCM_KNJ) VALUES
  ('1234567890', '12345678', '山田 花子'),
  ('1234567890', '23456789', '佐藤 次郎'),
  ('2345678901', '34567890', '鈴木 一郎');

-- 識別番号 → 様式, 識別番号 → サービス種類
INSERT INTO T0SKB01 (DB_SKB_BAN, DB_YSK_BAN, DB_TKYSTA_YMM, DB_TKYEND_YMM) VALUES
  ('8121', '01', '200004', '999912'),
  ('7111', '12', '200004', '999912'),
  ('7111', '24', '200604', '999912'),
  ('7113', '28', '201504', '999912');
INSERT INTO T0CTR01 (DB_KKNJHOSKB_BAN, DB_SVSSYU_COD, DB_SVSSYUKBN_COD, DB_SVSSYURYK_KNJ, DB_TKYSTA_YMM, DB_TKYEND_YMM, DB_SYULMT_FLG) VALUES
  ('8121', '43', '1', '居宅介護支援', '200004', '999912', '0'),
  ('8121', '46', '1', '介護予防支援', '200604', '999912', '0'),
  ('8121', 'AF', '1', '介護予防ケアマネジメント', '201504', '999912', '0'),
  ('8121', '11', '1', '訪問介護', '200004', '999912', '1'),
  ('7111', '43', '1', '居宅介護支援', '200004', '999912', '0'),
  ('7111', '46', '1', '介護予防支援', '200604', '999912', '0'),
  ('7113', 'AF', '1', '介護予防ケアマネジメント', '201504', '999912', '0');

-- 保険者と支給限度額（2024 年度の区分支給限度基準額。131029 は要介護1 を上乗せ）
INSERT INTO T1HKN01 (DB_PWI_BAN, DB_PWI_KNJ, DB_TKYSTA_YMM, DB_TKYEND_YMM) VALUES
  ('131011', '千代田区', '200004', '999912'),
  ('131029', '中央区', '200004', '999912');
INSERT INTO T1HKN02 (DB_PWI_BAN, DB_SVSSYU_COD, DB_YKGJTIKBN_COD, DB_LMT_TNI, DB_TKYSTA_YMM, DB_TKYEND_YMM) VALUES
  ('131011', '', '06', 5032, '202404', '999912'),
  ('131011', '', '12', 5032, '202404', '999912'),
  ('131011', '', '13', 10531, '202404', '999912'),
  ('131011', '', '21', 16765, '202404', '999912'),
  ('131011', '', '22', 19705, '202404', '999912'),
  ('131011', '', '23', 27048, '202404', '999912'),
  ('131011', '', '24', 30938, '202404', '999912'),
  ('131011', '', '25', 36217, '202404', '999912'),
  ('131011', '11', '21', 8000, '202404', '999912'),
  ('131011', '11', '22', 10000, '202404', '999912'),
  ('131029', '', '06', 5032, '202404', '999912'),
  ('131029', '', '12', 5032, '202404', '999912'),
  ('131029', '', '13', 10531, '202404', '999912'),
  ('131029', '', '21', 18000, '202404', '999912'),
  ('131029', '', '22', 19705, '202404', '999912'),
  ('131029', '', '23', 27048, '202404', '999912'),
  ('131029', '', '24', 30938, '202404', '999912'),
  ('131029', '', '25', 36217, '202404', '999912');

-- 利用者: 1-2 要介護（43）、3 要支援2（46）、4 事業対象者（AF, 住所地特例あり）、5 要介護2（生活保護）
INSERT INTO T2RYS01 (DB_SEQ_BAN, DB_HHS_BAN, DB_PWI_BAN, DB_FGN_KNA, DB_NAM_KNJ, DB_BTH_YMD, DB_SEX_COD, DB_SHG_FLG) VALUES
  (1, '0000000001', '00131011', 'ﾔﾏﾀﾞ ﾀﾛｳ', '山田 太郎', '19400105', '1', '0'),
  (2, '0000000002', '00131011', 'ｻﾄｳ ﾊﾅｺ', '佐藤 花子', '19420310', '2', '0'),
  (3, '0000000003', '00131029', 'ｽｽﾞｷ ｲﾁﾛｳ', '鈴木 一郎', '19450720', '1', '0'),
  (4, '0000000004', '00131029', 'ﾀｶﾊｼ ﾖｼｺ', '高橋 よし子', '19480215', '2', '0'),
  (5, '0000000005', '00131011', 'ﾀﾅｶ ｼﾞﾛｳ', '田中 次郎', '19500901', '1', '1');
INSERT INTO T2RYS03 (DB_SEQ_BAN, DB_TKYSTA_YMD, DB_TKYEND_YMD, DB_YKGJTIKBN_COD) VALUES
  (1, '20240401', '20270331', '21'),
  (2, '20240401', '20250331', '22'),
  (2, '20250401', '20270331', '23'),
  (3, '20240401', '20270331', '13'),
  (4, '20240401', '20270331', '06'),
  (5, '20240401', '20270331', '22');
INSERT INTO T2RYS04 (DB_SEQ_BAN, DB_KYF_PER, DB_TKYYUS_SEQ, DB_TKYSTA_YMM, DB_TKYEND_YMM) VALUES
  (3, 90, 1, '202404', '202703'),
  (4, 90, 1, '202404', '202703');
INSERT INTO T2RYS05 (DB_SEQ_BAN, DB_KYTCASJGS_BAN, DB_Y07TSY_FLG, DB_KYTSVPMAK_KBN, DB_STR_YMD, DB_KYK_YMD) VALUES
  (1, '1234567890', '1', '1', '20240401', '20240325'),
  (2, '1234567890', '1', '1', '20240401', '20240328'),
  (3, '1234567890', '1', '3', '20240401', '20240329'),
  (4, '1234567890', '1', '3', '20240401', '20240329'),
  (5, '1234567890', '1', '1', '20240401', '20240330');
INSERT INTO T2RYS06 (DB_SEQ_BAN, DB_HBT_BAN, DB_FTS_BAN, DB_JKS_BAN, DB_KYF_PER, DB_HNFTN_GAK, DB_TKYSTA_YMD, DB_TKYEND_YMD) VALUES
  (5, '12', '12131011', '1234567', 100, 0, '20240401', '20270331');
INSERT INTO T2RYS08 (DB_SEQ_BAN, DB_SSPWI_BAN, DB_TKYSTA_YMM, DB_TKYEND_YMM, DB_JSY_KBN) VALUES
  (4, '131011', '202404', '202703', '1');

-- サービスコード（2024-04 以降）: 43 居宅介護支援、46 介護予防支援
INSERT INTO T1MST04 (DB_SVSSYU_COD, DB_SVSKMK_COD, DB_TKYSTA_YMD, DB_TKYEND_YMD, DB_SGN_SUU, DB_SNT_SUU,
                     DB_SVSRYK_KNJ, DB_TNI_SUU, DB_TNISKT_KBN, DB_SYGRIT_SUU, DB_GSI_KBN, DB_KNSTOK_KBN, DB_SYG_FLG) VALUES
  ('43', '1111', '20240401', '99991231', 1, '', '居宅介護支援Ⅰｉ１', 1086, '08', 0, '1', 0, '0'),
  ('43', '1211', '20240401', '99991231', 1, '', '居宅介護支援Ⅰｉ２', 1411, '08', 0, '1', 0, '0'),
  ('43', '1121', '20240401', '99991231', 1, '', '居宅介護支援Ⅰｉｉ１', 544, '08', 0, '1', 0, '0'),
  ('43', '1221', '20240401', '99991231', 1, '', '居宅介護支援Ⅰｉｉ２', 704, '08', 0, '1', 0, '0'),
  ('43', '1131', '20240401', '99991231', 1, '', '居宅介護支援Ⅰｉｉｉ１', 326, '08', 0, '1', 0, '0'),
  ('43', '1231', '20240401', '99991231', 1, '', '居宅介護支援Ⅰｉｉｉ２', 422, '08', 0, '1', 0, '0'),
  ('43', '4001', '20240401', '99991231', 1, '', '居宅介護支援初回加算', 300, '08', 0, '0', 0, '0'),
  ('43', '4002', '20240401', '99991231', 1, '', '居宅介護支援特定事業所加算Ⅰ', 519, '08', 0, '0', 0, '0'),
  ('43', '4003', '20240401', '99991231', 1, '', '居宅介護支援特定事業所加算Ⅱ', 421, '08', 0, '0', 0, '0'),
  ('43', '4004', '20240401', '99991231', 1, '', '居宅介護支援特定事業所加算Ⅲ', 323, '08', 0, '0', 0, '0'),
  ('43', '4005', '20240401', '99991231', 1, '', '居宅介護支援特定事業所加算Ａ', 114, '08', 0, '0', 0, '0'),
  ('43', '4006', '20240401', '99991231', 1, '', '特定事業所医療介護連携加算', 125, '08', 0, '0', 0, '0'),
  ('43', '4007', '20240401', '99991231', 1, '', '入院時情報連携加算Ⅰ', 250, '08', 0, '0', 0, '0'),
  ('43', '4008', '20240401', '99991231', 1, '', '入院時情報連携加算Ⅱ', 200, '08', 0, '0', 0, '0'),
  ('43', '4009', '20240401', '99991231', 1, '', '退院・退所加算Ⅰイ', 450, '08', 0, '0', 0, '0'),
  ('43', '4010', '20240401', '99991231', 1, '', '退院・退所加算Ⅰロ', 600, '08', 0, '0', 0, '0'),
  ('43', '4011', '20240401', '99991231', 1, '', '通院時情報連携加算', 50, '08', 0, '0', 0, '0'),
  ('43', '4012', '20240401', '99991231', 1, '', 'ターミナルケアマネジメント加算', 400, '08', 0, '0', 0, '0'),
  ('46', '1111', '20240401', '99991231', 1, '', '介護予防支援Ⅰ', 442, '08', 0, '1', 0, '0'),
  ('46', '1211', '20240401', '99991231', 1, '', '介護予防支援Ⅱ', 472, '08', 0, '1', 0, '0'),
  ('46', '4001', '20240401', '99991231', 1, '', '介護予防支援初回加算', 300, '08', 0, '0', 0, '0'),
  ('46', '4002', '20240401', '99991231', 1, '', '介護予防支援委託連携加算', 300, '08', 0, '0', 0, '0'),
  ('43', '2111', '20240401', '99991231', 1, '', '居宅介護支援Ⅱｉ１', 1086, '08', 0, '1', 0, '0'),
  ('43', '2211', '20240401', '99991231', 1, '', '居宅介護支援Ⅱｉ２', 1411, '08', 0, '1', 0, '0'),
  ('43', '2121', '20240401', '99991231', 1, '', '居宅介護支援Ⅱｉｉ１', 527, '08', 0, '1', 0, '0'),
  ('43', '2221', '20240401', '99991231', 1, '', '居宅介護支援Ⅱｉｉ２', 683, '08', 0, '1', 0, '0'),
  ('43', '2131', '20240401', '99991231', 1, '', '居宅介護支援Ⅱｉｉｉ１', 316, '08', 0, '1', 0, '0'),
  ('43', '2231', '20240401', '99991231', 1, '', '居宅介護支援Ⅱｉｉｉ２', 410, '08', 0, '1', 0, '0'),
  ('43', '4013', '20240401', '99991231', 1, '', '緊急時等居宅カンファレンス加算', 200, '08', 0, '0', 0, '0'),
  ('43', '4014', '20240401', '99991231', 1, '', '退院・退所加算Ⅱイ', 600, '08', 0, '0', 0, '0'),
  ('43', '4015', '20240401', '99991231', 1, '', '退院・退所加算Ⅱロ', 750, '08', 0, '0', 0, '0'),
  ('43', '4016', '20240401', '99991231', 1, '', '退院・退所加算Ⅲ', 900, '08', 0, '0', 0, '0'),
  ('43', '6001', '20240401', '99991231', 1, '', '特定事業所集中減算', -200, '08', 0, '0', 0, '0');
-- 検索条件（項目名は CareSupportSearchConditionNursing2 / Prevention2 のコンストラクタ引数名）
INSERT INTO T1MST06 (DB_SVSSYU_COD, DB_SVSKMK_COD, DB_JKN_KMK, DB_JKN_VAL) VALUES
  ('43', '1111', 'acceptUserCount', '1'), ('43', '1111', 'careStateKaindCode', '1'),
  ('43', '1211', 'acceptUserCount', '1'), ('43', '1211', 'careStateKaindCode', '2'),
  ('43', '1121', 'acceptUserCount', '2'), ('43', '1121', 'careStateKaindCode', '1'),
  ('43', '1221', 'acceptUserCount', '2'), ('43', '1221', 'careStateKaindCode', '2'),
  ('43', '1131', 'acceptUserCount', '3'), ('43', '1131', 'careStateKaindCode', '1'),
  ('43', '1231', 'acceptUserCount', '3'), ('43', '1231', 'careStateKaindCode', '2'),
  ('43', '4001', 'firstTime', '1'),
  ('43', '4002', 'ttjgskytType123', '1'),
  ('43', '4003', 'ttjgskytType123', '2'),
  ('43', '4004', 'ttjgskytType123', '3'),
  ('43', '4005', 'ttjgskytType123', '4'),
  ('43', '4006', 'ttjgskytType', '1'),
  ('43', '4007', 'medicineType', '1'),
  ('43', '4008', 'medicineType', '2'),
  ('43', '4009', 'serviceUseCondition', '1'),
  ('43', '4010', 'serviceUseCondition', '2'),
  ('43', '4011', 'tuuinRen', '1'),
  ('43', '4012', 'tercare', '1'),
  ('46', '1111', 'nursingPreventionSupportExpense', '1'),
  ('46', '1211', 'nursingPreventionSupportExpense', '2'),
  ('46', '4001', 'firstTime', '1'),
  ('46', '4002', 'entrustCooperate', '1'),
  ('43', '2111', 'acceptUserCount', '4'), ('43', '2111', 'careStateKaindCode', '1'),
  ('43', '2211', 'acceptUserCount', '4'), ('43', '2211', 'careStateKaindCode', '2'),
  ('43', '2121', 'acceptUserCount', '5'), ('43', '2121', 'careStateKaindCode', '1'),
  ('43', '2221', 'acceptUserCount', '5'), ('43', '2221', 'careStateKaindCode', '2'),
  ('43', '2131', 'acceptUserCount', '6'), ('43', '2131', 'careStateKaindCode', '1'),
  ('43', '2231', 'acceptUserCount', '6'), ('43', '2231', 'careStateKaindCode', '2'),
  ('43', '4013', 'zaitakuType', '1'),
  ('43', '4014', 'serviceUseCondition', '3'),
  ('43', '4015', 'serviceUseCondition', '4'),
  ('43', '4016', 'serviceUseCondition', '5'),
  ('43', '6001', 'specialOfficeType', '1');

-- 総合事業（AF）サービスコード: 標準 000000 と保険者別
INSERT INTO T1MST05 (DB_PWI_BAN, DB_SVSSYU_COD, DB_SVSKMK_COD, DB_SVSRYK_KNJ, DB_YKG1JKY_KBN, DB_YKG2JKY_KBN, DB_YKG3JKY_KBN,
                     DB_YKG4JKY_KBN, DB_YKG5JKY_KBN, DB_TKYSTA_YMD, DB_TKYEND_YMD, DB_TNI_SUU, DB_SGN_SUU) VALUES
  ('000000', 'AF', '1111', '介護予防ケアマネジメントＡ', '0', '0', '0', '0', '0', '20240401', '99991231', 442, 1),
  ('000000', 'AF', '4001', '介護予防ケアマネジメント初回加算', '0', '0', '0', '0', '0', '20240401', '99991231', 300, 1),
  ('131011', 'AF', '1111', '介護予防ケアマネジメントＡ', '0', '0', '0', '0', '0', '20240401', '99991231', 442, 1),
  ('131011', 'AF', '4001', '介護予防ケアマネジメント初回加算', '0', '0', '0', '0', '0', '20240401', '99991231', 300, 1),
  ('131029', 'AF', '1111', '介護予防ケアマネジメントＡ', '0', '0', '0', '0', '0', '20240401', '99991231', 442, 1),
  ('131029', 'AF', '4001', '介護予防ケアマネジメント初回加算', '0', '0', '0', '0', '0', '20240401', '99991231', 300, 1);
-- AF 地域単価（地域区分 5 その他）: 131011 は国の地域単価（給与区分 70）、131029 は独自単価
INSERT INTO T1TNK01 (DB_PWI_BAN, DB_SVSSYU_COD, DB_CIK_KBN, DB_KYKSYB_COD, DB_TNI_TNK, DB_TKYSTA_YMD, DB_TKYEND_YMD) VALUES
  ('131011', 'AF', '5', '70', 0, '20240401', '99991231'),
  ('131029', 'AF', '5', '10', 1000, '20240401', '99991231');
