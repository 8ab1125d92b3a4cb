-- H0314MH 格下伝票入力 データベース定義（PostgreSQL）
-- Oracle の本番スキーマのうち、本プログラムが読み書きする表と列だけを定義する。
-- 日付は yyyyMMdd の数値、削除日付 DELDATE は 0 = 有効。

CREATE OR REPLACE FUNCTION nvl(anycompatible, anycompatible) RETURNS anycompatible
    LANGUAGE sql IMMUTABLE AS 'SELECT COALESCE($1, $2)';

-- 格下伝票番号
CREATE SEQUENCE KAKUDOUP_SEQ START 1;

-- システムマスター
CREATE TABLE SYSTM (
    KAISYA   integer PRIMARY KEY,
    HASU     integer NOT NULL DEFAULT 0,   -- 端数処理 0:四捨五入 1:切捨 2:切上
    SIRLOCK  integer NOT NULL DEFAULT 0,   -- 仕入ロック日付
    SIDENGYO integer NOT NULL DEFAULT 0,   -- 仕入伝票行数
    IDDENGYO integer NOT NULL DEFAULT 0    -- 移動伝票行数
);

-- その他名称マスター（MAIN 999 はオプション設定）
CREATE TABLE SNAME (
    KAISYA integer NOT NULL,
    MAIN   integer NOT NULL,
    SUB    bigint  NOT NULL,
    NM     varchar(60) NOT NULL DEFAULT '',
    VALUE1 numeric(12,2) NOT NULL DEFAULT 0,
    VALUE2 numeric(12,2) NOT NULL DEFAULT 0,
    PRIMARY KEY (KAISYA, MAIN, SUB)
);

-- 店舗マスター
CREATE TABLE TENPO (
    KAISYA integer NOT NULL,
    CD     integer NOT NULL,
    NM     varchar(60) NOT NULL DEFAULT '',
    PRIMARY KEY (KAISYA, CD)
);

-- 担当者マスター
CREATE TABLE TANTO (
    KAISYA   integer NOT NULL,
    CD       bigint  NOT NULL,
    NM       varchar(60) NOT NULL DEFAULT '',
    PASSWORD integer NOT NULL DEFAULT 0,   -- 0 = パスワードなし
    LVL      integer NOT NULL DEFAULT 0,   -- 担当者レベル
    PRIMARY KEY (KAISYA, CD)
);

-- 部門マスター
CREATE TABLE BUMON (
    KAISYA integer NOT NULL,
    CD     integer NOT NULL,
    NM     varchar(60) NOT NULL DEFAULT '',
    URITAX integer NOT NULL DEFAULT 0,     -- 売上時税率区分
    SIRTAX integer NOT NULL DEFAULT 0,     -- 仕入時税率区分
    PRIMARY KEY (KAISYA, CD)
);

-- 仕入先マスター
CREATE TABLE SIIRE (
    KAISYA integer NOT NULL,
    CD     integer NOT NULL,
    NM     varchar(60) NOT NULL DEFAULT '',
    PRIMARY KEY (KAISYA, CD)
);

-- メーカー名マスター
CREATE TABLE MAKER (
    KAISYA integer NOT NULL,
    CD     integer NOT NULL,
    NM     varchar(60) NOT NULL DEFAULT '',
    PRIMARY KEY (KAISYA, CD)
);

-- 消費税率マスター（税率区分ごとの適用開始日と税率）
CREATE TABLE TAXMF (
    KAISYA  integer NOT NULL,
    TAXKUBN integer NOT NULL,
    S_DATE  integer NOT NULL,              -- 適用開始日 yyyyMMdd
    RITU    numeric(5,2) NOT NULL,         -- 税率（%）
    PRIMARY KEY (KAISYA, TAXKUBN, S_DATE)
);

-- 商品マスター
CREATE TABLE SYOHN (
    KAISYA     integer NOT NULL,
    TENPO      integer NOT NULL,
    CD         bigint  NOT NULL,           -- JAN
    NM         varchar(60) NOT NULL DEFAULT '',
    BUMON      integer NOT NULL DEFAULT 0,
    MAKER      integer NOT NULL DEFAULT 0,
    SIIRE      integer NOT NULL DEFAULT 0,
    HINBAN     varchar(30) NOT NULL DEFAULT '',
    COLOR      varchar(30) NOT NULL DEFAULT '',
    SSIZE      varchar(30) NOT NULL DEFAULT '',
    COLONO     integer NOT NULL DEFAULT 0,
    SIZENO     integer NOT NULL DEFAULT 0,
    KISETU     integer NOT NULL DEFAULT 0,
    URITAX     integer NOT NULL DEFAULT 0,
    SIRTAX     integer NOT NULL DEFAULT 0,
    ITAK       integer NOT NULL DEFAULT 0,
    SETKUB     integer NOT NULL DEFAULT 0,
    GENKA      integer NOT NULL DEFAULT 0,
    PRES       integer NOT NULL DEFAULT 0,
    DKIN       numeric(12,2) NOT NULL DEFAULT 0,
    DKINS      numeric(12,2) NOT NULL DEFAULT 0,
    UKIN       numeric(12,2) NOT NULL DEFAULT 0,
    UKINS      numeric(12,2) NOT NULL DEFAULT 0,
    TEIKA      numeric(12,2) NOT NULL DEFAULT 0,
    SDKIN      numeric(12,2) NOT NULL DEFAULT 0,
    SDKINS     numeric(12,2) NOT NULL DEFAULT 0,
    BUDUMI_KIN numeric(12,2) NOT NULL DEFAULT 0,
    ZKOSU      numeric(12,2) NOT NULL DEFAULT 0,
    ESDATE     integer NOT NULL DEFAULT 0, -- 登録日
    DELDATE    integer NOT NULL DEFAULT 0,
    PRIMARY KEY (KAISYA, TENPO, CD)
);

-- 格下伝票（明細行）。削除した行は DELDATE に日付を入れて残す。
CREATE TABLE KAKUDOUP (
    KAISYA     integer NOT NULL,
    S_DATE     integer NOT NULL,
    TENPO      integer NOT NULL,
    KUBN       integer NOT NULL,
    DENP       integer NOT NULL,
    GYO        integer NOT NULL,
    GRUP       integer NOT NULL DEFAULT 0,
    DELDATE    integer NOT NULL DEFAULT 0,
    JIKKOU     integer NOT NULL DEFAULT 0, -- 1 = 実行済
    KAKUTEI    integer NOT NULL DEFAULT 0,
    MEMO       varchar(100) NOT NULL DEFAULT '',
    TANTOO     bigint  NOT NULL DEFAULT 0,
    JAN        bigint  NOT NULL DEFAULT 0,
    BUMON      integer NOT NULL DEFAULT 0,
    SIIRE      integer NOT NULL DEFAULT 0,
    MAKER      integer NOT NULL DEFAULT 0,
    KISETU     integer NOT NULL DEFAULT 0,
    HINBAN     varchar(30) NOT NULL DEFAULT '',
    COLOR      varchar(30) NOT NULL DEFAULT '',
    SSIZE      varchar(30) NOT NULL DEFAULT '',
    COLONO     integer NOT NULL DEFAULT 0,
    SIZENO     integer NOT NULL DEFAULT 0,
    KOSU       numeric(12,2) NOT NULL DEFAULT 0,
    DKIN_O     numeric(12,2) NOT NULL DEFAULT 0,
    DKINS_O    numeric(12,2) NOT NULL DEFAULT 0,
    DKIN_N     numeric(12,2) NOT NULL DEFAULT 0,
    DKINS_N    numeric(12,2) NOT NULL DEFAULT 0,
    DKIN_S     numeric(12,2) NOT NULL DEFAULT 0,
    SDKIN_O    numeric(12,2) NOT NULL DEFAULT 0,
    SDKINS_O   numeric(12,2) NOT NULL DEFAULT 0,
    SDKIN_N    numeric(12,2) NOT NULL DEFAULT 0,
    SDKINS_N   numeric(12,2) NOT NULL DEFAULT 0,
    UKIN_O     numeric(12,2) NOT NULL DEFAULT 0,
    UKINS_O    numeric(12,2) NOT NULL DEFAULT 0,
    UKIN_N     numeric(12,2) NOT NULL DEFAULT 0,
    UKINS_N    numeric(12,2) NOT NULL DEFAULT 0,
    UKIN_S     numeric(12,2) NOT NULL DEFAULT 0,
    SUKIN      numeric(12,2) NOT NULL DEFAULT 0,
    BUDUMI_KIN numeric(12,2) NOT NULL DEFAULT 0,
    WARI       numeric(7,2)  NOT NULL DEFAULT 0,
    ITAK       integer NOT NULL DEFAULT 0,
    TOKUBAI    integer NOT NULL DEFAULT 0,
    HINKUBNNM  varchar(40) NOT NULL DEFAULT '',
    KISETUNM   varchar(60) NOT NULL DEFAULT '',
    BUMONNM    varchar(60) NOT NULL DEFAULT '',
    TNMTNO     integer NOT NULL DEFAULT 0,
    PGMID      varchar(20) NOT NULL DEFAULT ''
);
CREATE INDEX KAKUDOUP_KEY ON KAKUDOUP (KAISYA, TENPO, S_DATE, KUBN, DENP, GYO);

-- タグ発行トラン（伝票の行ごとのラベル種別と枚数）
CREATE TABLE TAGTR (
    KAISYA  integer NOT NULL,
    S_DATE  integer NOT NULL,
    TENPO   integer NOT NULL,
    DENPNO  integer NOT NULL,              -- 伝票種別（36 = 格下）
    KUBN    integer NOT NULL,
    SEQ     integer NOT NULL,              -- 伝票番号
    GYO     integer NOT NULL,
    MGYO    integer NOT NULL DEFAULT 0,
    SIIRE   integer NOT NULL DEFAULT 0,
    DENP    integer NOT NULL DEFAULT 0,
    LABELNO integer NOT NULL DEFAULT 0,
    KOSU    numeric(12,2) NOT NULL DEFAULT 0,
    HDATE   integer NOT NULL DEFAULT 0,    -- 発行日（発行済なら日付）
    PRIMARY KEY (KAISYA, S_DATE, TENPO, DENPNO, KUBN, SEQ, GYO, MGYO)
);
