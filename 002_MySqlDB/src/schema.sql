-- pelrevik's tables, as the program's SQL uses them (loaded by stubs/SqlServer/start into a new database).
-- Names are left unquoted: PostgreSQL folds only ASCII letters, so the Japanese and full-width names stay as written.

CREATE TABLE M_SYSTEM (
    会社コード int PRIMARY KEY,
    削除区分 int,
    更新端末 varchar(100),
    更新日時 varchar(14),
    会社名称 varchar(40),
    会社名カナ varchar(40),
    会社略名 varchar(20),
    郵便番号 varchar(10),
    住所１ varchar(40),
    住所２ varchar(40),
    電話番号 varchar(15),
    ファックス番号 varchar(15),
    代表者名 varchar(20),
    設立日 int,
    消費税端数区分 int,
    年度開始月日 int,
    自社月締日 int
);

CREATE TABLE M_TAX (
    削除区分 int,
    更新端末 varchar(100),
    更新日時 varchar(14),
    番号 int PRIMARY KEY,
    消費税率 numeric(5,4),
    適用開始日 int,
    適用終了日 int
);

CREATE TABLE M_SETTING (
    削除区分 int,
    更新端末 varchar(100),
    更新日時 varchar(14),
    区分ＩＤ int PRIMARY KEY,
    区分ＩＤ名称 varchar(40),
    コード桁数 int,
    名称桁数 int,
    ユーザ編集区分 int
);

CREATE TABLE M_MEISYO (
    削除区分 int,
    更新端末 varchar(100),
    更新日時 varchar(14),
    区分ＩＤ int,
    区分コード int,
    区分ＩＤコード int PRIMARY KEY,
    区分名称 varchar(40),
    UNIQUE (区分ＩＤ, 区分コード)
);

CREATE TABLE M_SYAIN (
    削除区分 int,
    更新端末 varchar(100),
    更新日時 varchar(14),
    社員コード int PRIMARY KEY,
    社員名称 varchar(40),
    ログインＩＤ varchar(50),
    パスワード varchar(50),
    メニュー種類 int
);

CREATE TABLE M_SIZE (
    削除区分 int,
    更新端末 varchar(100),
    更新日時 varchar(14),
    サイズコード int PRIMARY KEY,
    アソート用サイズ名称 varchar(50),
    値札用サイズ名称 varchar(50),
    並び順 int
);

CREATE TABLE M_TOKUI (
    得意先コード int PRIMARY KEY,
    削除区分 int,
    更新端末 varchar(100),
    更新日時 varchar(14),
    得意先名 varchar(50),
    電話番号 varchar(20),
    本社用得意先コード varchar(5),
    アソート用メーカー名 varchar(50),
    本社用品名得意先 varchar(20),
    ＣＳＶ記号 varchar(4),
    売単価課税アソート numeric(6,2),
    売単価課税下げ値札 numeric(6,2),
    売単価課税シール値札 numeric(6,2),
    売単価非課税アソート numeric(6,2),
    売単価非課税下げ値札 numeric(6,2),
    売単価非課税シール値札 numeric(6,2),
    入単価課税アソート numeric(6,2),
    入単価課税下げ値札 numeric(6,2),
    入単価課税シール値札 numeric(6,2),
    入単価非課税アソート numeric(6,2),
    入単価非課税下げ値札 numeric(6,2),
    入単価非課税シール値札 numeric(6,2),
    -- read only by the customer list print (MyPrintMaster.frmPrint_901)
    得意先親コード int,
    得意先枝番 int,
    正式名称１ varchar(50),
    正式名称２ varchar(50),
    社内用略称 varchar(20),
    郵便番号 varchar(10),
    住所１ varchar(40),
    住所２ varchar(40),
    ＦＡＸ varchar(20),
    請求先親コード int,
    請求先枝番 int,
    締日コード int,
    バンカーサ請求区分 int,
    グロス請求区分 int,
    集計請求区分 int,
    備考 varchar(100),
    営業担当者 int
);

CREATE TABLE M_INFO (
    削除区分 int,
    更新端末 varchar(100),
    更新日時 varchar(14),
    適用開始日付 int,
    適用終了日付 int,
    行番号 int PRIMARY KEY,
    内容 varchar(400),
    自動区分 int
);

-- Column order matters: MSE102_EDIT copies a row with INSERT ... SELECT of every column but the last.
CREATE TABLE T_TORIHIKI (
    削除区分 int,
    更新端末 varchar(100),
    更新日時 varchar(14),
    取込日 int,
    取込時間 int,
    取引区分 int,
    管理番号 bigint,
    枝番 int,
    ＩｔｅｍＣ varchar,
    ＩｔｅｍＮａｍｅ varchar,
    Ｐｒｉｃｅ varchar,
    ＭａｋｅｒＣＤ varchar,
    ＪＡＮＣＤ varchar,
    ＣｕｓｔｏｍｅｒＣＤ varchar,
    ＣｕｓｔｏｍｅｒＮａｍｅ varchar,
    Ｓｉｚｅ１ varchar(2), Ｓｉｚｅ２ varchar(2), Ｓｉｚｅ３ varchar(2),
    Ｓｉｚｅ４ varchar(2), Ｓｉｚｅ５ varchar(2), Ｓｉｚｅ６ varchar(2),
    Ｓｉｚｅ１名 varchar(10), Ｓｉｚｅ２名 varchar(10), Ｓｉｚｅ３名 varchar(10),
    Ｓｉｚｅ４名 varchar(10), Ｓｉｚｅ５名 varchar(10), Ｓｉｚｅ６名 varchar(10),
    Ｓｉｚｅ１Ａ varchar(10), Ｓｉｚｅ２Ａ varchar(10), Ｓｉｚｅ３Ａ varchar(10),
    Ｓｉｚｅ４Ａ varchar(10), Ｓｉｚｅ５Ａ varchar(10), Ｓｉｚｅ６Ａ varchar(10),
    Ｃｏｌｏｒ１ varchar(1), Ｃｏｌｏｒ２ varchar(1), Ｃｏｌｏｒ３ varchar(1), Ｃｏｌｏｒ４ varchar(1),
    値１１ varchar, 値１２ varchar, 値１３ varchar, 値１４ varchar,
    値２１ varchar, 値２２ varchar, 値２３ varchar, 値２４ varchar,
    値３１ varchar, 値３２ varchar, 値３３ varchar, 値３４ varchar,
    値４１ varchar, 値４２ varchar, 値４３ varchar, 値４４ varchar,
    値５１ varchar, 値５２ varchar, 値５３ varchar, 値５４ varchar,
    値６１ varchar, 値６２ varchar, 値６３ varchar, 値６４ varchar,
    合計 varchar,
    ＥｆｆｅｃｔｉｖｅＤａｔｅ varchar,
    ＲｅｇｉｓｔｅｒＤａｙ varchar,
    入り数 varchar,
    品番 varchar,
    品名 varchar,
    サイズ varchar,
    色 varchar,
    ＳＫＵコード varchar,
    ＪＡＮコード varchar,
    物流コード varchar,
    ベンダーコード varchar,
    サブコード１ varchar,
    サブコード２ varchar,
    ケース入数 varchar,
    原価 varchar,
    ハリマ売価 varchar,
    西松屋売価１ varchar, 西松屋売価２ varchar, 西松屋売価３ varchar,
    ハリマ登録日 varchar(10),
    初回納品日 varchar(10),
    計画数量 varchar,
    総セット数 varchar,
    有効年月日 varchar(10),
    季節区分 varchar,
    商品区分 varchar,
    ブランドコード varchar,
    アソート区分 varchar,
    アソート組枚数 varchar,
    賞味期限区分 varchar,
    値付区分 varchar,
    値付区分更新日 varchar,
    廃番区分 varchar,
    廃番区分更新日 varchar(10),
    西松屋修正日 varchar(10),
    ＯｒｄｅｒＮｏ varchar,
    主品番 varchar,
    ファイル名 varchar,
    出荷希望日 varchar,
    ホルマリン検査区分 varchar,
    備考 varchar,
    ＲｅｆＮｏ varchar(10),
    ＩＮＤＥＸＮｏ varchar(15),
    自社ベンダーコード int,
    納品先コード int,
    得意先コード int,
    データ区分 int,
    重さ numeric,
    個数 numeric,
    納期 varchar(10),
    納品数 numeric,
    計算数量 numeric,
    複写区分 int,
    発注管理番号 bigint,
    アソートサイズ１２区分 int,
    PRIMARY KEY (取引区分, 管理番号, 枝番)
);

CREATE TABLE T_HACHU (
    発注管理番号 bigint,
    発注行番号 int,
    削除区分 int,
    更新端末 varchar(100),
    更新日時 varchar(14),
    相手先会社コード int,
    相手先担当者コード int,
    相手先メールアドレス varchar(100),
    自社担当者コード int,
    発注日 int,
    印字アソートファイル名 varchar(260),
    印字値札ファイル名 varchar(260),
    印字アソートサイズ１２ファイル名 varchar(260),
    ＲｅｆＮｏ varchar(10),
    ＩＮＤＥＸＮｏ varchar(15),
    ＩＮＶＯＩＣＥＮｏ varchar(15),
    本社用売上日 int,
    脚注備考１ varchar(100), 脚注備考２ varchar(100), 脚注備考３ varchar(100),
    脚注備考４ varchar(100), 脚注備考５ varchar(100), 脚注備考６ varchar(100),
    明細最終コメント varchar(100),
    明細データ区分 int,
    明細ファイル名 varchar(50),
    明細主な品番 varchar(20),
    明細数量 numeric,
    明細納品先コード int,
    明細希望納期 varchar(10),
    明細備考 varchar(20),
    明細ホルマリン検査区分 int,
    PRIMARY KEY (発注管理番号, 発注行番号)
);

CREATE TABLE T_YYYYMM (
    年月 int PRIMARY KEY,
    カウンタ int,
    削除区分 int,
    更新端末 varchar(100),
    更新日時 varchar(14)
);

CREATE TABLE T_KEIHI (
    処理日 int,
    明細社員コード int,
    明細数量 numeric,
    明細金額 numeric,
    合計数量 numeric,
    合計金額 numeric
);

CREATE TABLE T_NIPPO (
    得意先コード int,
    更新日時 varchar(14)
);

INSERT INTO M_SYSTEM (会社コード) VALUES (1);
-- Name category 404 (menu types, fixed, not editable by users): each type selects pelrevik_menu<type>.xml
-- beside the exe; MSE994 gives a login ID only a type other than 0, so type 1 is the one shipped.
INSERT INTO M_SETTING (削除区分, 区分ＩＤ, 区分ＩＤ名称, コード桁数, 名称桁数, ユーザ編集区分) VALUES (0, 404, 'メニュー種類', 1, 20, 0);
INSERT INTO M_MEISYO (削除区分, 区分ＩＤ, 区分コード, 区分ＩＤコード, 区分名称) VALUES (0, 404, 1, 40400001, '標準メニュー');
