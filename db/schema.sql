-- carebilling: tables that the given SQL of 005_BusinessBenefitDAO and 006_BusinessSenderDAO names,
-- with exactly the columns that SQL uses (MariaDB 10.11, InnoDB, utf8mb4).
-- Loaded by `bash scripts/db.sh reset` into a freshly created database, then
-- db/seed.sql. The tables of the masters and ledgers follow, with columns they add by ALTER TABLE.
-- Access's IIF(cond, a, b) (BenefitCreationInfoDAO.vb:164,166; ClaimYearDAO.vb:2450) is the stored function IIF below.
SET NAMES utf8mb4;

-- ===================================================================
-- Business tables written by this repository
-- ===================================================================

-- 給付管理台帳 基本情報 (benefit-management ledger, basic record)
CREATE TABLE T3KYU01 (
  DB_KYTCASJGS_BAN  VARCHAR(10) NOT NULL,  -- 給付管理事業所番号 (office)
  DB_SVSTSY_YMM     VARCHAR(6)  NOT NULL,  -- サービス提供年月 yyyymm
  DB_SKYYMMJUN_BAN  INT         NOT NULL,  -- 請求年月順序番号
  DB_HHS_BAN        VARCHAR(10) NOT NULL,  -- 被保険者番号
  DB_PWI_BAN        VARCHAR(8)  NOT NULL,  -- 保険者番号
  DB_KKHSYBKBN_COD  VARCHAR(2)  NULL,      -- 種類区分コード
  DB_YSK_BAN        VARCHAR(2)  NOT NULL,  -- 様式番号
  DB_KKHMAKKBN_COD  VARCHAR(2)  NULL,      -- 作成区分コード ('3' excluded from copy)
  DB_KKHMAK_YMD     VARCHAR(8)  NULL,      -- 作成日
  DB_BTH_YMD        VARCHAR(8)  NULL,      -- 生年月日
  DB_SEX_COD        VARCHAR(1)  NULL,      -- 性別コード ('1' = male)
  DB_YKGJTIKBN_COD  VARCHAR(2)  NULL,      -- 要介護状態区分コード
  DB_LMTTKYSTR_YMM  VARCHAR(8)  NULL,      -- 有効期間開始 (setter passes a *Ymd* value)
  DB_LMTTKYEND_YMM  VARCHAR(8)  NULL,      -- 有効期間終了 (setter passes a *Ymd* value)
  DB_KYTSVPMAK_KBN  VARCHAR(2)  NULL,      -- 給付管理票作成区分
  DB_CCM_BAN        VARCHAR(8)  NULL,      -- 主担当介護支援専門員番号
  DB_CSTJGS_BAN     VARCHAR(10) NULL,      -- 委託先事業所番号
  DB_CSTCCM_BAN     VARCHAR(8)  NULL,      -- 委託先介護支援専門員番号
  PRIMARY KEY (DB_KYTCASJGS_BAN, DB_SVSTSY_YMM, DB_SKYYMMJUN_BAN, DB_HHS_BAN, DB_PWI_BAN, DB_YSK_BAN)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_general_ci;

-- 給付管理 詳細 (service lines of a T3KYU01 header)
CREATE TABLE T3KYU02 (
  DB_KYTCASJGS_BAN  VARCHAR(10) NOT NULL,
  DB_SVSTSY_YMM     VARCHAR(6)  NOT NULL,
  DB_SKYYMMJUN_BAN  INT         NOT NULL,
  DB_HHS_BAN        VARCHAR(10) NOT NULL,
  DB_PWI_BAN        VARCHAR(8)  NOT NULL,
  DB_SVSJGS_BAN     VARCHAR(10) NULL,      -- サービス事業所番号
  DB_SVSSYU_COD     VARCHAR(2)  NULL,      -- サービス種類コード
  DB_KKHMSIGYO_BAN  INT         NOT NULL,  -- 明細行番号 (1-based, ORDER BY)
  DB_SITKJNJGS_KBN  VARCHAR(2)  NULL,      -- 事業所区分 ('5','6' special)
  DB_KHKTNIDAY_SUU  BIGINT      NULL,      -- 給付計画単位数 (read with ToLng)
  PRIMARY KEY (DB_KYTCASJGS_BAN, DB_SVSTSY_YMM, DB_SKYYMMJUN_BAN, DB_HHS_BAN, DB_PWI_BAN, DB_KKHMSIGYO_BAN)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_general_ci;

-- 給付管理 端末情報 (totals of a T3KYU01 header, one row per header)
CREATE TABLE T3KYU03 (
  DB_KYTCASJGS_BAN  VARCHAR(10) NOT NULL,
  DB_SVSTSY_YMM     VARCHAR(6)  NOT NULL,
  DB_SKYYMMJUN_BAN  INT         NOT NULL,
  DB_HHS_BAN        VARCHAR(10) NOT NULL,
  DB_PWI_BAN        VARCHAR(8)  NOT NULL,
  DB_KKHMSIGYO_BAN  INT         NULL,
  DB_HMNSTELMT_GAK  BIGINT      NOT NULL,  -- 支給限度基準額 (CLng: NULL throws)
  DB_SITSVSSYK_SUU  BIGINT      NOT NULL,  -- 特定サービス提供実績
  DB_KJNSVSSYK_SUU  BIGINT      NOT NULL,  -- 基本サービス提供実績
  DB_KHKGKI_SUU     BIGINT      NOT NULL,  -- 合計単位数
  PRIMARY KEY (DB_KYTCASJGS_BAN, DB_SVSTSY_YMM, DB_SKYYMMJUN_BAN, DB_HHS_BAN, DB_PWI_BAN)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_general_ci;

-- 請求年度 / 送信ファイル情報 (claim header; DB_SKY_YMM '999999' = not yet sent)
CREATE TABLE T3INF01 (
  DB_JGS_BAN        VARCHAR(10) NOT NULL,  -- 事業所番号
  DB_KKNJHOSKB_BAN  VARCHAR(4)  NOT NULL,  -- 交換情報識別番号 7111/7113/8121/71B1
  DB_TSY_YMM        VARCHAR(6)  NOT NULL,  -- サービス提供年月 ('999912' for received files)
  DB_SKYYMMJUN_BAN  INT         NOT NULL,  -- 請求年月順番号
  DB_SKY_YMM        VARCHAR(6)  NULL,      -- 請求年月
  DB_SNDDATTIM_DAT  VARCHAR(30) NULL,      -- 送信日時 (string in, string out; sorted as string)
  DB_SNDFIL_NAM     VARCHAR(255) NULL,     -- 送信ファイル名
  DB_SND_VER        VARCHAR(20) NULL,      -- 送信バージョン
  PRIMARY KEY (DB_JGS_BAN, DB_KKNJHOSKB_BAN, DB_TSY_YMM, DB_SKYYMMJUN_BAN)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_general_ci;

-- 請求 基本情報 (invoice basic record, styles 12/24/27/28/...)
CREATE TABLE T3KHN01 (
  DB_JGS_BAN        VARCHAR(10) NOT NULL,
  DB_SVSTKY_YMM     VARCHAR(6)  NOT NULL,
  DB_SKYYMMJUN_BAN  INT         NOT NULL,
  DB_YSK_BAN        VARCHAR(2)  NOT NULL,
  DB_HHS_BAN        VARCHAR(10) NOT NULL,
  DB_PWI_BAN        VARCHAR(8)  NOT NULL,
  DB_RECSYB_COD     VARCHAR(2)  NULL,      -- レコード種別 ('01')
  DB_BTH_YMD        VARCHAR(8)  NULL,
  DB_SEX_COD        VARCHAR(1)  NULL,
  DB_YKGJTIKBN_COD  VARCHAR(2)  NULL,
  DB_ATVSTA_YMD     VARCHAR(8)  NULL,      -- 認定有効期間 開始
  DB_ATVEND_YMD     VARCHAR(8)  NULL,      -- 認定有効期間 終了
  DB_KH1FTS_BAN     VARCHAR(8)  NULL,      -- 公費1 負担者番号
  DB_KH1JKS_BAN     VARCHAR(7)  NULL,      -- 公費1 受給者番号
  DB_KH1HBT_BAN     VARCHAR(2)  NULL,      -- 公費1 法別番号 (read only here)
  DB_KH1KYF_PER     INT         NULL,      -- 公費1 給付率 (read only here)
  DB_KYTSVPMAK_KBN  VARCHAR(2)  NULL,
  DB_KYTCASJGS_BAN  VARCHAR(10) NULL,      -- receives GetChargeCareManagerNumber()
  DB_STR_YMD        VARCHAR(8)  NULL,      -- 作成(届出)日
  DB_NG_FLG         VARCHAR(1)  NULL,      -- '1' = NG (read only here)
  PRIMARY KEY (DB_JGS_BAN, DB_SVSTKY_YMM, DB_SKYYMMJUN_BAN, DB_YSK_BAN, DB_HHS_BAN, DB_PWI_BAN)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_general_ci;

-- 請求 明細 (invoice detail lines; 給付費請求修正連絡 in comments)
CREATE TABLE T3MEI01 (
  DB_JGS_BAN        VARCHAR(10) NOT NULL,
  DB_SVSTKY_YMM     VARCHAR(6)  NOT NULL,
  DB_SKYYMMJUN_BAN  INT         NOT NULL,
  DB_YSK_BAN        VARCHAR(2)  NOT NULL,
  DB_HHS_BAN        VARCHAR(10) NOT NULL,
  DB_PWI_BAN        VARCHAR(8)  NOT NULL,
  DB_MSIJHOJUN_BAN  INT         NOT NULL,  -- 明細順番号 (99 = special line)
  DB_SVSSYU_COD     VARCHAR(2)  NULL,      -- サービス種類コード (first 2 of service code)
  DB_SVSKMK_COD     VARCHAR(4)  NULL,      -- サービス項目コード (next 4)
  DB_RECSYB_COD     VARCHAR(2)  NULL,      -- '02'
  DB_TNI_TNI        INT         NULL,      -- 単位数
  DB_DAYKAI_SUU     INT         NULL,      -- 日数・回数
  DB_SVS_TNI        INT         NULL,      -- サービス単位数
  DB_SUM_MEM        TEXT        NULL,      -- 摘要 (memo)
  DB_TNI_TNK        INT         NULL,      -- 単位単価 x100 (read as Short)
  DB_KH1DAYKAI_SUU  INT         NULL,      -- 公費1 日数・回数
  DB_KH1SVS_TNI     INT         NULL,      -- 公費1 サービス単位数
  DB_SSPWI_BAN      VARCHAR(8)  NULL,      -- 保険者番号 (read only here)
  PRIMARY KEY (DB_JGS_BAN, DB_SVSTKY_YMM, DB_SKYYMMJUN_BAN, DB_YSK_BAN, DB_HHS_BAN, DB_PWI_BAN, DB_MSIJHOJUN_BAN)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_general_ci;

-- 請求 集計 (invoice totals per service kind)
CREATE TABLE T3SYU01 (
  DB_JGS_BAN        VARCHAR(10) NOT NULL,
  DB_SVSTKY_YMM     VARCHAR(6)  NOT NULL,
  DB_SKYYMMJUN_BAN  INT         NOT NULL,
  DB_YSK_BAN        VARCHAR(2)  NOT NULL,
  DB_HHS_BAN        VARCHAR(10) NOT NULL,
  DB_PWI_BAN        VARCHAR(8)  NOT NULL,
  DB_SVSSYU_COD     VARCHAR(2)  NOT NULL,
  DB_RECSYB_COD     VARCHAR(2)  NULL,      -- '10'
  DB_HKNTNIGKI_SUU  INT         NULL,      -- 保険 単位数合計
  DB_HKNSKY_GAK     BIGINT      NULL,      -- 保険 請求額 (read with ToLng)
  PRIMARY KEY (DB_JGS_BAN, DB_SVSTKY_YMM, DB_SKYYMMJUN_BAN, DB_YSK_BAN, DB_HHS_BAN, DB_PWI_BAN, DB_SVSSYU_COD)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_general_ci;

-- Invoice-side tables that this repository only DELETEs from (by person) and reads keys of.
-- Their other columns are written by code that is not in the repository.
CREATE TABLE T3KHN02 (DB_JGS_BAN VARCHAR(10) NOT NULL, DB_SVSTKY_YMM VARCHAR(6) NOT NULL, DB_SKYYMMJUN_BAN INT NOT NULL, DB_YSK_BAN VARCHAR(2) NULL, DB_HHS_BAN VARCHAR(10) NOT NULL, DB_PWI_BAN VARCHAR(8) NOT NULL) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_general_ci;
CREATE TABLE T3KIN01 (DB_JGS_BAN VARCHAR(10) NOT NULL, DB_SVSTKY_YMM VARCHAR(6) NOT NULL, DB_SKYYMMJUN_BAN INT NOT NULL, DB_YSK_BAN VARCHAR(2) NULL, DB_HHS_BAN VARCHAR(10) NOT NULL, DB_PWI_BAN VARCHAR(8) NOT NULL) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_general_ci;
CREATE TABLE T3KIN02 (DB_JGS_BAN VARCHAR(10) NOT NULL, DB_SVSTKY_YMM VARCHAR(6) NOT NULL, DB_SKYYMMJUN_BAN INT NOT NULL, DB_YSK_BAN VARCHAR(2) NULL, DB_HHS_BAN VARCHAR(10) NOT NULL, DB_PWI_BAN VARCHAR(8) NOT NULL) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_general_ci;
CREATE TABLE T3KIN11 (DB_JGS_BAN VARCHAR(10) NOT NULL, DB_SVSTKY_YMM VARCHAR(6) NOT NULL, DB_SKYYMMJUN_BAN INT NOT NULL, DB_YSK_BAN VARCHAR(2) NULL, DB_HHS_BAN VARCHAR(10) NOT NULL, DB_PWI_BAN VARCHAR(8) NOT NULL) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_general_ci;
CREATE TABLE T3KIN12 (DB_JGS_BAN VARCHAR(10) NOT NULL, DB_SVSTKY_YMM VARCHAR(6) NOT NULL, DB_SKYYMMJUN_BAN INT NOT NULL, DB_YSK_BAN VARCHAR(2) NULL, DB_HHS_BAN VARCHAR(10) NOT NULL, DB_PWI_BAN VARCHAR(8) NOT NULL) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_general_ci;
CREATE TABLE T3TOK01 (DB_JGS_BAN VARCHAR(10) NOT NULL, DB_SVSTKY_YMM VARCHAR(6) NOT NULL, DB_SKYYMMJUN_BAN INT NOT NULL, DB_YSK_BAN VARCHAR(2) NULL, DB_HHS_BAN VARCHAR(10) NOT NULL, DB_PWI_BAN VARCHAR(8) NOT NULL) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_general_ci;
CREATE TABLE T3TOK02 (DB_JGS_BAN VARCHAR(10) NOT NULL, DB_SVSTKY_YMM VARCHAR(6) NOT NULL, DB_SKYYMMJUN_BAN INT NOT NULL, DB_YSK_BAN VARCHAR(2) NULL, DB_HHS_BAN VARCHAR(10) NOT NULL, DB_PWI_BAN VARCHAR(8) NOT NULL) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_general_ci;
CREATE TABLE T3SKJ01 (DB_JGS_BAN VARCHAR(10) NOT NULL, DB_SVSTKY_YMM VARCHAR(6) NOT NULL, DB_SKYYMMJUN_BAN INT NOT NULL, DB_YSK_BAN VARCHAR(2) NULL, DB_HHS_BAN VARCHAR(10) NOT NULL, DB_PWI_BAN VARCHAR(8) NOT NULL) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_general_ci;
CREATE TABLE T3SKJ02 (DB_JGS_BAN VARCHAR(10) NOT NULL, DB_SVSTKY_YMM VARCHAR(6) NOT NULL, DB_SKYYMMJUN_BAN INT NOT NULL, DB_YSK_BAN VARCHAR(2) NULL, DB_HHS_BAN VARCHAR(10) NOT NULL, DB_PWI_BAN VARCHAR(8) NOT NULL) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_general_ci;
CREATE TABLE T3RED01 (DB_JGS_BAN VARCHAR(10) NOT NULL, DB_SVSTKY_YMM VARCHAR(6) NOT NULL, DB_SKYYMMJUN_BAN INT NOT NULL, DB_YSK_BAN VARCHAR(2) NULL, DB_HHS_BAN VARCHAR(10) NOT NULL, DB_PWI_BAN VARCHAR(8) NOT NULL) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_general_ci;

-- 再審査 (reexamination, 71B1) records: only read (counted / listed) here
CREATE TABLE T3SAI01 (
  DB_JGS_BAN        VARCHAR(10) NOT NULL,
  DB_SVSTKY_YMM     VARCHAR(6)  NOT NULL,
  DB_SKYYMMJUN_BAN  INT         NOT NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_general_ci;

-- ===================================================================
-- Reference / master tables: only read by this repository (need seed rows)
-- ===================================================================

-- 利用者 資格情報 (person)
CREATE TABLE T2RYS01 (
  DB_SEQ_BAN        INT          NOT NULL, -- 利用者連番 (join key of all T2RYS*)
  DB_HHS_BAN        VARCHAR(10)  NOT NULL,
  DB_PWI_BAN        VARCHAR(8)   NOT NULL, -- MID(DB_PWI_BAN,3) is compared with T2RYS08.DB_SSPWI_BAN
  DB_FGN_KNA        VARCHAR(100) NULL,     -- フリガナ ('○×△' rows are excluded; NULL allowed)
  DB_NAM_KNJ        VARCHAR(100) NULL      -- 氏名
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_general_ci;

-- 利用者 認定(要介護状態)期間
CREATE TABLE T2RYS03 (
  DB_SEQ_BAN        INT         NOT NULL,
  DB_TKYSTA_YMD     VARCHAR(8)  NULL,      -- 適用開始年月日
  DB_TKYEND_YMD     VARCHAR(8)  NULL,      -- 適用終了年月日
  DB_YKGJTIKBN_COD  VARCHAR(2)  NULL       -- 要介護状態区分 ('06','12','13','21'..'25')
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_general_ci;

-- 利用者 給付率
CREATE TABLE T2RYS04 (
  DB_SEQ_BAN        INT         NOT NULL,
  DB_KYF_PER        INT         NULL,      -- 給付率
  DB_TKYYUS_SEQ     INT         NULL,      -- 適用優先順 (ORDER BY)
  DB_TKYSTA_YMM     VARCHAR(6)  NULL,
  DB_TKYEND_YMM     VARCHAR(6)  NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_general_ci;

-- 利用者 担当事業所
CREATE TABLE T2RYS05 (
  DB_SEQ_BAN        INT         NOT NULL,
  DB_KYTCASJGS_BAN  VARCHAR(10) NULL,      -- = login office
  DB_Y07TSY_FLG     VARCHAR(1)  NULL,      -- '1' = 様式7 対象
  DB_KYTSVPMAK_KBN  VARCHAR(2)  NULL       -- '1' (kind 43) / '3'
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_general_ci;

-- 保険者別保険者HIS情報
CREATE TABLE T2RYS08 (
  DB_SEQ_BAN        INT         NOT NULL,
  DB_SSPWI_BAN      VARCHAR(8)  NULL,
  DB_TKYSTA_YMM     VARCHAR(6)  NULL,
  DB_TKYEND_YMM     VARCHAR(6)  NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_general_ci;

-- 事業所 サービス
CREATE TABLE T2JGY02 (
  DB_JGS_BAN        VARCHAR(10) NOT NULL,
  DB_SVSSYU_COD     VARCHAR(2)  NULL,
  DB_SVSSYUKBN_COD  VARCHAR(2)  NULL,
  DB_TKYSTA_YMM     VARCHAR(6)  NULL,
  DB_TKYEND_YMM     VARCHAR(6)  NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_general_ci;

-- 識別番号マスタ (style number -> exchange identification number, per period)
CREATE TABLE T0SKB01 (
  DB_SKB_BAN        VARCHAR(4)  NOT NULL,  -- 識別番号 (7111, 7113, 8121, 7194, 7195 ...)
  DB_YSK_BAN        VARCHAR(2)  NOT NULL,  -- 様式番号
  DB_TKYSTA_YMM     VARCHAR(6)  NOT NULL,
  DB_TKYEND_YMM     VARCHAR(6)  NOT NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_general_ci;

-- サービス種類 (per exchange identification number)
CREATE TABLE T0CTR01 (
  DB_KKNJHOSKB_BAN  VARCHAR(4)   NOT NULL,
  DB_SVSSYU_COD     VARCHAR(2)   NOT NULL,
  DB_SVSSYUKBN_COD  VARCHAR(2)   NULL,
  DB_SVSSYURYK_KNJ  VARCHAR(100) NULL,     -- サービス種類略称
  DB_TKYSTA_YMM     VARCHAR(6)   NULL,
  DB_TKYEND_YMM     VARCHAR(6)   NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_general_ci;

-- サービスコードマスタ
CREATE TABLE T1MST04 (
  DB_SVSSYU_COD     VARCHAR(2)  NOT NULL,
  DB_SVSKMK_COD     VARCHAR(4)  NOT NULL,
  DB_TKYSTA_YMD     VARCHAR(8)  NULL,
  DB_TKYEND_YMD     VARCHAR(8)  NULL,
  DB_SGN_SUU        INT         NULL,      -- 制限回数 (ToInt -> SetLimitCount)
  DB_SNT_SUU        VARCHAR(10) NULL       -- 算定単位 code (ToStr -> SetCalcPriod)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_general_ci;

-- 総合事業 サービスコードマスタ (per insurer; kind 'AF')
CREATE TABLE T1MST05 (
  DB_PWI_BAN        VARCHAR(8)   NULL,
  DB_SVSSYU_COD     VARCHAR(2)   NOT NULL,
  DB_SVSKMK_COD     VARCHAR(4)   NOT NULL,
  DB_SVSRYK_KNJ     VARCHAR(100) NULL,     -- サービス略称
  DB_YKG1JKY_KBN    VARCHAR(2)   NULL,
  DB_YKG2JKY_KBN    VARCHAR(2)   NULL,
  DB_YKG3JKY_KBN    VARCHAR(2)   NULL,
  DB_YKG4JKY_KBN    VARCHAR(2)   NULL,
  DB_YKG5JKY_KBN    VARCHAR(2)   NULL,
  DB_TKYSTA_YMD     VARCHAR(8)   NULL,
  DB_TKYEND_YMD     VARCHAR(8)   NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_general_ci;

-- Access IIF(cond, a, b): a NULL condition gives b, as in Access.
DELIMITER //
CREATE FUNCTION IIF(cond INT, a VARCHAR(255), b VARCHAR(255))
  RETURNS VARCHAR(255)
  DETERMINISTIC NO SQL SQL SECURITY INVOKER
  RETURN IF(cond, a, b)//
DELIMITER ;

-- ===== control masters (001_BusinessControlMaster) =====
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

-- ===== ledgers, service master (008_BusinessLedger) =====
-- 008_BusinessLedger: ledger columns and tables read by Business.Ledger.* / Business.Master.*,
-- and the plainest seed rows (login office 1234567890, six users, insurers 131011 and 131029).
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
