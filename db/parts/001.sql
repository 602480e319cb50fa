-- 001 Business.ControlMaster: tables behind the masters of 001_BusinessControlMaster
-- (CodeNameMaster, IdentificationNoMaster, DivisionPayLimitMaster, ExternalServiceKindPayLimitMaster,
--  ServiceCodeSearchTypeMaster, ServiceUnitPriceMaster) and the plainest seed rows the program reads.
SET NAMES utf8mb4;

-- コード区分マスタ Code1Name (A区分) / Code2Name (B・C・D・S区分)
-- Months are yyyyMM text; rows without a period run from '000000' to '999912'.
CREATE TABLE T0COD01 (
  DB_KBN_COD     VARCHAR(4)   NOT NULL,                  -- コード区分 (A014 ...)
  DB_COD         VARCHAR(4)   NOT NULL,                  -- コード
  DB_MEI_KNJ     VARCHAR(100) NOT NULL,                  -- 名称
  DB_HYJ_JUN     INT          NOT NULL DEFAULT 0,        -- 表示順
  DB_TKYSTA_YMM  VARCHAR(6)   NOT NULL DEFAULT '000000', -- 適用開始年月
  DB_TKYEND_YMM  VARCHAR(6)   NOT NULL DEFAULT '999912', -- 適用終了年月
  PRIMARY KEY (DB_KBN_COD, DB_COD, DB_TKYSTA_YMM)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_general_ci;

CREATE TABLE T0COD02 (
  DB_KBN_COD     VARCHAR(4)   NOT NULL,
  DB_COD         VARCHAR(4)   NOT NULL,
  DB_MEI_KNJ     VARCHAR(100) NOT NULL,
  DB_HYJ_JUN     INT          NOT NULL DEFAULT 0,
  DB_TKYSTA_YMM  VARCHAR(6)   NOT NULL DEFAULT '000000',
  DB_TKYEND_YMM  VARCHAR(6)   NOT NULL DEFAULT '999912',
  PRIMARY KEY (DB_KBN_COD, DB_COD, DB_TKYSTA_YMM)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_general_ci;

-- 識別番号マスタ: 交換情報識別番号 -> 様式番号 per period. IdentificationNoMaster keys its cache by
-- number + start month and by number + end month, so both pairs must be unique.
CREATE TABLE T0KKN01 (
  DB_KKNJHOSKB_BAN  VARCHAR(4) NOT NULL,  -- 交換情報識別番号
  DB_YSK_BAN        VARCHAR(2) NOT NULL,  -- 様式番号
  DB_TKYSTA_YMM     VARCHAR(6) NOT NULL,  -- 適用開始年月
  DB_TKYEND_YMM     VARCHAR(6) NOT NULL,  -- 適用終了年月
  PRIMARY KEY (DB_KKNJHOSKB_BAN, DB_TKYSTA_YMM),
  UNIQUE KEY T0KKN01_END (DB_KKNJHOSKB_BAN, DB_TKYEND_YMM)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_general_ci;

-- 支給限度基準額マスタ (区分支給限度基準額, units per care state); the current period ends '99999999' (その後).
CREATE TABLE T0SGK01 (
  DB_YKGJTIKBN_COD  VARCHAR(2) NOT NULL,  -- 要介護状態区分コード
  DB_TKYSTA_YMM     VARCHAR(6) NOT NULL,  -- 適用開始年月
  DB_TKYEND_YMM     VARCHAR(8) NOT NULL,  -- 適用終了年月 ('99999999' = その後)
  DB_SKYGND_SUU     INT        NOT NULL,  -- 支給限度基準額 (単位)
  PRIMARY KEY (DB_YKGJTIKBN_COD, DB_TKYSTA_YMM)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_general_ci;

-- 域外利用支給限度基準額マスタ (limit units per service kind and care state)
CREATE TABLE T0SGK02 (
  DB_SVSSYU_COD     VARCHAR(2) NOT NULL,  -- サービス種類コード
  DB_YKGJTIKBN_COD  VARCHAR(2) NOT NULL,  -- 要介護状態区分コード
  DB_TKYSTA_YMM     VARCHAR(6) NOT NULL,
  DB_TKYEND_YMM     VARCHAR(6) NOT NULL,
  DB_SKYGND_SUU     INT        NOT NULL,  -- 限度単位数
  PRIMARY KEY (DB_SVSSYU_COD, DB_YKGJTIKBN_COD, DB_TKYSTA_YMM)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_general_ci;

-- サービスコード検索要素マスタ: each element belongs to a parent element (type + code), e.g.
-- C006 事業所・施設等区分 under C001 サービス種類 (parent code = kind), C007 訪問先区分 and
-- C033 夜間帯区分 under C006 (parent code = kind + office type). Dates are yyyyMMdd.
CREATE TABLE T0KNS01 (
  DB_KNSYSO_COD     VARCHAR(4)   NOT NULL,  -- 検索要素区分
  DB_COD            VARCHAR(4)   NOT NULL,  -- コード
  DB_MEI_KNJ        VARCHAR(100) NOT NULL,  -- 名称
  DB_OYAKNSYSO_COD  VARCHAR(4)   NOT NULL,  -- 親の検索要素区分
  DB_OYA_COD        VARCHAR(10)  NOT NULL,  -- 親のコード
  DB_TKYSTA_YMD     VARCHAR(8)   NOT NULL,
  DB_TKYEND_YMD     VARCHAR(8)   NOT NULL,
  DB_HYJ_JUN        INT          NOT NULL DEFAULT 0,
  PRIMARY KEY (DB_KNSYSO_COD, DB_OYAKNSYSO_COD, DB_OYA_COD, DB_COD, DB_TKYSTA_YMD)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_general_ci;

-- サービス単位数単価マスタ: unit price per service kind and 地域区分, yen x 100 (1140 = 11.40円).
-- Periods of one kind and area must not overlap (ServiceUnitPriceMaster keys a month's rows by kind + area).
CREATE TABLE T0TNK01 (
  DB_SVSSYU_COD   VARCHAR(2) NOT NULL,  -- サービス種類コード
  DB_CHIKKBN_COD  VARCHAR(2) NOT NULL,  -- 地域区分コード (A011)
  DB_TNI_TNK      INT        NOT NULL,  -- 単位数単価 (円 x 100)
  DB_TKYSTA_YMM   VARCHAR(6) NOT NULL,
  DB_TKYEND_YMM   VARCHAR(6) NOT NULL,
  PRIMARY KEY (DB_SVSSYU_COD, DB_CHIKKBN_COD, DB_TKYSTA_YMM)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_general_ci;

-- ---------------------------------------------------------------------------------------------
-- Seed rows
-- ---------------------------------------------------------------------------------------------
INSERT INTO T0COD01 (DB_KBN_COD, DB_COD, DB_MEI_KNJ, DB_HYJ_JUN, DB_TKYSTA_YMM, DB_TKYEND_YMM) VALUES
-- A003 性別区分 (T3KYU01.DB_SEX_COD '1' = 男)
('A003', '1', '男', 1, '000000', '999912'),
('A003', '2', '女', 2, '000000', '999912'),
-- A004 計画作成区分 ('1' needs the plan care manager, '3' the consignment office and manager)
('A004', '1', '居宅介護支援事業所作成', 1, '000000', '999912'),
('A004', '2', '自己作成', 2, '000000', '999912'),
('A004', '3', '介護予防支援事業所作成', 3, '000000', '999912'),
-- A005 事業所区分 (給付管理票 明細の 指定/基準該当/地域密着型/総合事業 区分)
('A005', '1', '指定サービス', 1, '000000', '999912'),
('A005', '2', '基準該当サービス', 2, '000000', '999912'),
('A005', '3', '地域密着型サービス', 3, '000000', '999912'),
('A005', '4', '総合事業サービス', 4, '000000', '999912'),
-- A009 情報区分 (給付管理票 作成区分 1 新規 / 2 修正 / 3 取消)
('A009', '1', '新規', 1, '000000', '999912'),
('A009', '2', '修正', 2, '000000', '999912'),
('A009', '3', '取消', 3, '000000', '999912'),
-- A011 地域区分 (also the key of the unit prices in T0TNK01), shown in grade order
('A011', '1', '1級地', 1, '000000', '999912'),
('A011', '6', '2級地', 2, '000000', '999912'),
('A011', '7', '3級地', 3, '000000', '999912'),
('A011', '2', '4級地', 4, '000000', '999912'),
('A011', '3', '5級地', 5, '000000', '999912'),
('A011', '4', '6級地', 6, '000000', '999912'),
('A011', '9', '7級地', 7, '000000', '999912'),
('A011', '5', 'その他', 8, '000000', '999912'),
-- A014 利用者一覧ソート (the list screens sort on '1' / '2' / '3'; print forms label their radios in this order)
('A014', '1', '氏名(ﾌﾘｶﾞﾅ)順', 1, '000000', '999912'),
('A014', '2', '被保険者番号順', 2, '000000', '999912'),
('A014', '3', '証記載保険者番号順', 3, '000000', '999912'),
-- A018 加算 / A019 減算 (index 0 is the default 'なし'; code '1' means the item applies)
('A018', '0', 'なし', 1, '000000', '999912'),
('A018', '1', 'あり', 2, '000000', '999912'),
('A019', '0', 'なし', 1, '000000', '999912'),
('A019', '1', 'あり', 2, '000000', '999912'),
-- A026 2104区分 (InvoiceSevenCreationUser groups care states 21/22 -> '1', 23-25 -> '2';
-- the detail form leaves out 事業対象者)
('A026', '1', '要介護１・２', 1, '000000', '999912'),
('A026', '2', '要介護３・４・５', 2, '000000', '999912'),
('A026', '3', '事業対象者', 3, '000000', '999912'),
-- A027 退院・退所加算 (read per month: a combo up to 201803, five check boxes from 201804)
('A027', '0', 'なし', 1, '000000', '201803'),
('A027', '1', '1回', 2, '000000', '201803'),
('A027', '2', '2回', 3, '000000', '201803'),
('A027', '3', '3回', 4, '000000', '201803'),
('A027', '1', '退院・退所加算(Ⅰ)イ', 1, '201804', '999912'),
('A027', '2', '退院・退所加算(Ⅰ)ロ', 2, '201804', '999912'),
('A027', '3', '退院・退所加算(Ⅱ)イ', 3, '201804', '999912'),
('A027', '4', '退院・退所加算(Ⅱ)ロ', 4, '201804', '999912'),
('A027', '5', '退院・退所加算(Ⅲ)', 5, '201804', '999912'),
-- A028 特定事業所加算 up to 202103 / A095 from 202104 (codes '1'-'4' mean the add-on applies)
('A028', '0', 'なし', 1, '000000', '999912'),
('A028', '1', '特定事業所加算(Ⅰ)', 2, '000000', '999912'),
('A028', '2', '特定事業所加算(Ⅱ)', 3, '000000', '999912'),
('A028', '3', '特定事業所加算(Ⅲ)', 4, '000000', '999912'),
('A095', '0', 'なし', 1, '000000', '999912'),
('A095', '1', '特定事業所加算(Ⅰ)', 2, '000000', '999912'),
('A095', '2', '特定事業所加算(Ⅱ)', 3, '000000', '999912'),
('A095', '3', '特定事業所加算(Ⅲ)', 4, '000000', '999912'),
('A095', '4', '特定事業所加算(Ａ)', 5, '000000', '999912'),
-- A058 居宅介護支援費 up to 202103 / A094 from 202104 (indexes 1, 2, 4, 5 = the (ii)/(iii) tiers)
('A058', '1', '居宅介護支援費(ⅰ)', 1, '000000', '999912'),
('A058', '2', '居宅介護支援費(ⅱ)', 2, '000000', '999912'),
('A058', '3', '居宅介護支援費(ⅲ)', 3, '000000', '999912'),
('A094', '1', '居宅介護支援費(Ⅰ)(ⅰ)', 1, '000000', '999912'),
('A094', '2', '居宅介護支援費(Ⅰ)(ⅱ)', 2, '000000', '999912'),
('A094', '3', '居宅介護支援費(Ⅰ)(ⅲ)', 3, '000000', '999912'),
('A094', '4', '居宅介護支援費(Ⅱ)(ⅰ)', 4, '000000', '999912'),
('A094', '5', '居宅介護支援費(Ⅱ)(ⅱ)', 5, '000000', '999912'),
('A094', '6', '居宅介護支援費(Ⅱ)(ⅲ)', 6, '000000', '999912'),
-- A059 入院時情報連携加算 ('1' / '2' mean the add-on applies)
('A059', '0', 'なし', 1, '000000', '999912'),
('A059', '1', '入院時情報連携加算(Ⅰ)', 2, '000000', '999912'),
('A059', '2', '入院時情報連携加算(Ⅱ)', 3, '000000', '999912'),
-- A082 処遇改善加算の区分グループ (GetSyoguKaizenKasanListSorts; the screen selects by position:
-- 1 = kind 43 合算, 2-5 = kind 46 service items 6207-6210, 6 = kind 46 合算)
('A082', '0', 'なし', 1, '000000', '999912'),
('A082', '1', '介護職員等処遇改善加算(要介護)', 2, '000000', '999912'),
('A082', '2', '介護職員等処遇改善加算(Ⅰ)', 3, '000000', '999912'),
('A082', '3', '介護職員等処遇改善加算(Ⅱ)', 4, '000000', '999912'),
('A082', '4', '介護職員等処遇改善加算(Ⅲ)', 5, '000000', '999912'),
('A082', '5', '介護職員等処遇改善加算(Ⅳ)', 6, '000000', '999912'),
('A082', '6', '介護職員等処遇改善加算(要支援)', 7, '000000', '999912'),
-- A100 介護予防支援費 up to 202403 / A101 from 202404 ('1' leaves out the area add-ons)
('A100', '1', '介護予防支援費', 1, '000000', '999912'),
('A101', '1', '介護予防支援費(Ⅰ)', 1, '000000', '999912'),
('A101', '2', '介護予防支援費(Ⅱ)', 2, '000000', '999912');

INSERT INTO T0COD02 (DB_KBN_COD, DB_COD, DB_MEI_KNJ, DB_HYJ_JUN, DB_TKYSTA_YMM, DB_TKYEND_YMM) VALUES
-- B006 要介護状態区分 (code 01 is never shown as a care state)
('B006', '01', '非該当', 1, '000000', '999912'),
('B006', '06', '事業対象者', 2, '000000', '999912'),
('B006', '12', '要支援１', 3, '000000', '999912'),
('B006', '13', '要支援２', 4, '000000', '999912'),
('B006', '21', '要介護１', 5, '000000', '999912'),
('B006', '22', '要介護２', 6, '000000', '999912'),
('B006', '23', '要介護３', 7, '000000', '999912'),
('B006', '24', '要介護４', 8, '000000', '999912'),
('B006', '25', '要介護５', 9, '000000', '999912');

-- 交換情報識別番号: 8121 給付管理票, 7111 様式第七 (居宅介護支援; 様式第七の二 '24' is billed under the
-- same number but cannot have its own row, see the keys above), 7113 様式第七の三.
INSERT INTO T0KKN01 (DB_KKNJHOSKB_BAN, DB_YSK_BAN, DB_TKYSTA_YMM, DB_TKYEND_YMM) VALUES
('8121', '01', '200004', '999912'),
('7111', '12', '200004', '999912'),
('7113', '28', '201504', '999912');

-- 区分支給限度基準額 from 201910 (単位)
INSERT INTO T0SGK01 (DB_YKGJTIKBN_COD, DB_TKYSTA_YMM, DB_TKYEND_YMM, DB_SKYGND_SUU) VALUES
('12', '201910', '99999999', 5032),
('13', '201910', '99999999', 10531),
('21', '201910', '99999999', 16765),
('22', '201910', '99999999', 19705),
('23', '201910', '99999999', 27048),
('24', '201910', '99999999', 30938),
('25', '201910', '99999999', 36217);

-- 単位数単価 of the 70% staff-cost group (居宅介護支援 43, 介護予防支援 46, 介護予防ケアマネジメント AF) from 201504
INSERT INTO T0TNK01 (DB_SVSSYU_COD, DB_CHIKKBN_COD, DB_TNI_TNK, DB_TKYSTA_YMM, DB_TKYEND_YMM) VALUES
('43', '1', 1140, '201504', '999912'), ('43', '6', 1112, '201504', '999912'),
('43', '7', 1105, '201504', '999912'), ('43', '2', 1084, '201504', '999912'),
('43', '3', 1070, '201504', '999912'), ('43', '4', 1042, '201504', '999912'),
('43', '9', 1021, '201504', '999912'), ('43', '5', 1000, '201504', '999912'),
('46', '1', 1140, '201504', '999912'), ('46', '6', 1112, '201504', '999912'),
('46', '7', 1105, '201504', '999912'), ('46', '2', 1084, '201504', '999912'),
('46', '3', 1070, '201504', '999912'), ('46', '4', 1042, '201504', '999912'),
('46', '9', 1021, '201504', '999912'), ('46', '5', 1000, '201504', '999912'),
('AF', '1', 1140, '201504', '999912'), ('AF', '6', 1112, '201504', '999912'),
('AF', '7', 1105, '201504', '999912'), ('AF', '2', 1084, '201504', '999912'),
('AF', '3', 1070, '201504', '999912'), ('AF', '4', 1042, '201504', '999912'),
('AF', '9', 1021, '201504', '999912'), ('AF', '5', 1000, '201504', '999912');
