-- The program's own database (Houkan2Bank.sdf), SQLite dialect for the SQL Server Compact stand-in.
CREATE TABLE 設定 (ID INTEGER PRIMARY KEY, プリンタ TEXT, 加算額 INTEGER, 訪看鳥 TEXT, 引落日 TEXT, 顧客番号 INTEGER);
INSERT INTO 設定 (ID, 加算額, 顧客番号) VALUES (1, 0, 1);
CREATE TABLE 作業用請求データ (利用者ID INTEGER, 利用者番号 TEXT, 利用者名 TEXT, 利用者カナ TEXT, 利用者性別 TEXT, 利用者生年月日 DATETIME, 請求月 DATETIME, 請求額 NUMERIC, マシン名 TEXT);
CREATE TABLE 利用者口座 (利用者ID INTEGER PRIMARY KEY, 顧客番号 TEXT, 銀行番号 TEXT, 支店番号 TEXT, 預金種目 TEXT, 口座番号 TEXT, 預金者名 TEXT, 加算額 NUMERIC, 開始日 DATETIME, 引落し日 TEXT, 利用者番号 TEXT, 利用者名 TEXT, 利用者カナ TEXT, 銀行名 TEXT, 支店名 TEXT);
CREATE TABLE 請求履歴 (顧客番号 TEXT, 銀行番号 TEXT, 支店番号 TEXT, 預金種目 TEXT, 口座番号 TEXT, 預金者名 TEXT, 請求月 DATETIME, 引落日 DATETIME, 請求額 NUMERIC, 加算額 NUMERIC, 銀行名 TEXT, 支店名 TEXT, 結果 TEXT);
CREATE TABLE 委託者情報 (委託者コード TEXT, 委託者名 TEXT, 取引銀行番号 TEXT, 取引銀行名 TEXT, 取引支店番号 TEXT, 取引支店名 TEXT, 預金種別 TEXT, 預金番号 TEXT, ファイル名 TEXT, データセット名 TEXT, 種別コード TEXT, 仮保存場所 TEXT);
CREATE TABLE 銀行マスタ (金融機関コード TEXT, 銀行コード TEXT, 支店コード TEXT, 銀行名 TEXT, 銀行フリガナ TEXT, 支店名 TEXT, 支店フリガナ TEXT, 表示フラグ INTEGER);
