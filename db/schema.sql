-- carebilling: tables that the given SQL of 005_BusinessBenefitDAO and 006_BusinessSenderDAO names,
-- with exactly the columns that SQL uses (MariaDB 10.11, InnoDB, utf8mb4).
-- Loaded by `bash scripts/db.sh reset` into a freshly created database, then db/parts/*.sql, then
-- db/seed.sql. Other parts add columns to these tables only with ALTER TABLE in their db/parts file.
-- Access's IIF(cond, a, b) (BenefitCreationInfoDAO.vb:164,166; ClaimYearDAO.vb:2450) is the stored function IIF at the end.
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
