-- data.db のスキーマ。起動時 (スタート.vb) に適用する (CREATE TABLE IF NOT EXISTS)。
-- Column ORDER matters: several forms do SELECT * and then address grid columns by index.
-- Types are chosen for how System.Data.SQLite maps declared types into DataTable columns:
--   INTEGER -> Int64, REAL -> Double, TEXT -> String.
-- Every column that a DataView.RowFilter uses with LIKE must be TEXT (LIKE on an Int64 column throws).
-- No FOREIGN KEY clauses on purpose: the code stores placeholder values such as '0' and ''.

-- 受注 (orders and quotes; 見積flg 0 = quote, 1 = order). 15 columns, indexes 0..14.
CREATE TABLE IF NOT EXISTS 受注 (
    ID            INTEGER PRIMARY KEY,      -- deliberately NOT AUTOINCREMENT: the registration forms rely on the re-inserted order getting its old rowid, so ID = 受注ID
    受注ID        TEXT UNIQUE,              -- set explicitly: '0' placeholder, then the placeholder's ID; auction ID on CSV import
    取引先ID      TEXT,                     -- RowFilter: equal to the picked 取引先's ID
    受注元ID      INTEGER,
    取引先        TEXT,                     -- RowFilter LIKE
    受注日        TEXT,                     -- RowFilter LIKE; '0' in the placeholder, otherwise CStr(Date) / yyyy/MM/dd
    納品日        TEXT DEFAULT '0',         -- '0' = still listed, '未納' = moved to billing, or a yyyy/MM/dd date
    合計金額      INTEGER,
    合計消費税    INTEGER,
    合計仕入額    REAL,
    合計外注費    REAL,
    合計仲介金    INTEGER,
    ステータス    TEXT,                     -- holds the 受注元 name
    見積flg       INTEGER,                  -- compared with '0' / '1'
    納品書出力日  TEXT
);

-- 受注明細 (order / quote lines). 16 columns, indexes 0..15.
CREATE TABLE IF NOT EXISTS 受注明細 (
    ID        INTEGER PRIMARY KEY AUTOINCREMENT,
    受注ID    TEXT,                         -- = 受注.受注ID (never LIKE-filtered; TEXT to match 受注.受注ID)
    品目ID    INTEGER,
    品目      TEXT,
    単価      REAL,                         -- integer from the entry forms, unrounded fraction from the CSV import
    数量      INTEGER,
    小計金額  INTEGER,
    消費税額  INTEGER,
    仕入額    REAL,
    外注費    REAL,
    仲介金    INTEGER,
    委託金    INTEGER,
    仕入ID    INTEGER,
    残数      TEXT,                         -- snapshot; '' is stored on purpose when no purchase was chosen
    在庫数    TEXT,                         -- snapshot; '' is stored on purpose when the item is not stock-managed
    見積flg   INTEGER
);

-- 請求 (bills; 状況 '未収' or '領収'). 16 columns, indexes 0..15.
CREATE TABLE IF NOT EXISTS 請求 (
    ID            INTEGER PRIMARY KEY AUTOINCREMENT,
    受注ID        TEXT UNIQUE,              -- RowFilter LIKE; duplicate insert is reported as "already added"
    取引先ID      TEXT,                     -- RowFilter: equal to the picked 取引先's ID
    請求書番号    TEXT,                     -- RowFilter LIKE
    請求日        TEXT,
    支払い期限    TEXT,
    宛名          TEXT,                     -- RowFilter LIKE
    敬称          TEXT,
    請求金額      INTEGER,
    ステータス    TEXT,
    状況          TEXT DEFAULT '未収',      -- F_受注 inserts bills without 状況; F_請求 lists only 状況 = '未収'
    請求書出力日  TEXT,
    納品書出力日  TEXT,
    納品日        TEXT,
    領収日        TEXT,
    領収書出力日  TEXT
);

-- 受注元 (order sources / sales channels). 7 columns.
CREATE TABLE IF NOT EXISTS 受注元 (
    ID          INTEGER PRIMARY KEY AUTOINCREMENT,
    受注元      TEXT,
    仲介金率    TEXT,                       -- read with Trim("%"), e.g. '10%'
    仲介手数料  INTEGER,
    備考        TEXT,
    委託金率    TEXT,                       -- read with Trim("%")
    委託手数料  INTEGER
);

-- 取引先 (customers). 6 columns.
CREATE TABLE IF NOT EXISTS 取引先 (
    ID          INTEGER PRIMARY KEY AUTOINCREMENT,
    取引先名    TEXT,
    電話番号    TEXT,
    郵便番号    TEXT,
    住所        TEXT,
    取引先メモ  TEXT
);

-- 仕入先 (suppliers). 6 columns.
CREATE TABLE IF NOT EXISTS 仕入先 (
    ID          INTEGER PRIMARY KEY AUTOINCREMENT,
    仕入先名    TEXT,
    電話番号    TEXT,
    郵便番号    TEXT,
    住所        TEXT,
    仕入先メモ  TEXT
);

-- 品目 (items). 6 columns.
CREATE TABLE IF NOT EXISTS 品目 (
    ID      INTEGER PRIMARY KEY AUTOINCREMENT,
    管理ID  TEXT,                           -- RowFilter LIKE
    品目    TEXT UNIQUE,                    -- "商品名が重複していないか確認してください"
    単価    INTEGER,
    在庫数  TEXT,                           -- NULL or '' = not stock-managed; filtered with NOT IN ('')
    発注数  INTEGER DEFAULT 0               -- DEFAULT is a choice: never set on insert, parsed with Integer.Parse
);

-- 仕入 (purchases / stock lots). 8 columns.
CREATE TABLE IF NOT EXISTS 仕入 (
    ID      INTEGER PRIMARY KEY AUTOINCREMENT,
    品目ID  INTEGER,
    仕入日  TEXT,
    仕入額  REAL,
    数量    INTEGER,
    残数    INTEGER,
    仕入先  TEXT,
    破棄    INTEGER                         -- NULL until the first discard
);

-- 発注 (purchase orders). 6 columns; order of 発注日/仕入額/数量/仕入先 inferred.
CREATE TABLE IF NOT EXISTS 発注 (
    ID      INTEGER PRIMARY KEY AUTOINCREMENT,
    品目ID  INTEGER,
    発注日  TEXT,
    仕入額  REAL,
    数量    INTEGER,
    仕入先  TEXT
);

-- 管理番号 (item category codes). 3 columns.
CREATE TABLE IF NOT EXISTS 管理番号 (
    ID      INTEGER PRIMARY KEY AUTOINCREMENT,
    管理ID  TEXT,
    分類名  TEXT
);
