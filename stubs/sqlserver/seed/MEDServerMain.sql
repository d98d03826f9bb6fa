-- Seed for the SQL Server stand-in (stubs/sqlserver). The host's main database: the tables and columns the toolbar reads and writes, the key
-- Record_Key (encrypted by both passwords the code opens it with) and a few people to try the results against.
CREATE TABLE 名簿 (患者番号 INT PRIMARY KEY, 保険枚数 INT, カルテ番号 INT, 患者ＩＤ NVARCHAR(20), 氏名 NVARCHAR(40),
  フリガナ NVARCHAR(40), 生年月日 NVARCHAR(10), 性別 NVARCHAR(10), 郵便 VARBINARY(256), 住所１ VARBINARY(256),
  住所２ VARBINARY(256), 住所３ VARBINARY(256), 住所４ VARBINARY(256), 電話 VARBINARY(256), 携帯 VARBINARY(256),
  メール VARBINARY(256), 備考 NVARCHAR(100), 担当 NVARCHAR(20), 呼コード NVARCHAR(20), 初来院日 NVARCHAR(10),
  日報ＭＡＸ INT, 最終番号 INT, 最終日 NVARCHAR(10), 診察日 NVARCHAR(10), 受付日時 NVARCHAR(20), 診察日時 NVARCHAR(20),
  ＣＨＫ INT, アクセス INT, 選択Ｃ INT, 選択Ｓ INT, 予備 NVARCHAR(50), 作業 NVARCHAR(20), 未収金 INT,
  接続文字 NVARCHAR(50), 接続番号 INT, 個人番号 VARBINARY(256), 主番号 INT);
CREATE TABLE 保険 (患者番号 INT, カルテ番号 INT PRIMARY KEY, 種別１ NVARCHAR(10), 種別２ NVARCHAR(10), 使用人 NVARCHAR(10),
  負担割合 NVARCHAR(10), 最大負担 NVARCHAR(10), 公費助成 NVARCHAR(10), 保険者番号 NVARCHAR(8), 保険記号 NVARCHAR(40),
  保険番号 NVARCHAR(40), 市町村 NVARCHAR(10), 老人受 NVARCHAR(10), 公負１ NVARCHAR(10), 公受１ NVARCHAR(10), 公負２ NVARCHAR(10),
  公受２ NVARCHAR(10), 公負３ NVARCHAR(10), 公受３ NVARCHAR(10), 助成１ NVARCHAR(10), 助成２ NVARCHAR(10), 助成３ NVARCHAR(10),
  職務上の事由 NVARCHAR(10), 特記事項 NVARCHAR(10), ＭＥＭＯ NVARCHAR(100), ＳＵＢ INT, 予備 NVARCHAR(50), 続柄 NVARCHAR(10),
  被保険者 NVARCHAR(40), 有効期限 NVARCHAR(10), 資格取得 NVARCHAR(10), 前期期限 NVARCHAR(10), 前期取得 NVARCHAR(10),
  有効期限１ NVARCHAR(10), 資格取得１ NVARCHAR(10), 有効期限２ NVARCHAR(10), 資格取得２ NVARCHAR(10), 有効期限３ NVARCHAR(10),
  資格取得３ NVARCHAR(10), 受診科 NVARCHAR(20), 見出し NVARCHAR(20), 自由 NVARCHAR(50), 本人家族 NVARCHAR(10), 給付 NVARCHAR(10),
  負担 INT, 入院日 NVARCHAR(10), 退院日 NVARCHAR(10), 入院備考 NVARCHAR(50), 入院予備 NVARCHAR(50), 予備列 NVARCHAR(50),
  予備数値 INT, レセ摘要 NVARCHAR(100));
CREATE TABLE 傷病名 (ID INTEGER PRIMARY KEY, 患者番号 INT, 病名 NVARCHAR(100), 保険頁 NVARCHAR(100));
CREATE TABLE ＬＡＮ (ＰＣ名 NVARCHAR(50), 操作日時 NVARCHAR(20));

CREATE SYMMETRIC KEY Record_Key WITH ALGORITHM = AES_256 ENCRYPTION BY PASSWORD = '<KEN-Password>';
OPEN SYMMETRIC KEY Record_Key DECRYPTION BY PASSWORD = '<KEN-Password>';
ALTER SYMMETRIC KEY Record_Key ADD ENCRYPTION BY PASSWORD = '<RECORD-KEY-PASSWORD>';
DECLARE @k UNIQUEIDENTIFIER;
SET @k = Key_GUID('Record_Key');

-- 1001: the current card 100101 matches (first matching step).
INSERT INTO 名簿 (患者番号, 保険枚数, カルテ番号, 患者ＩＤ, 氏名, フリガナ, 生年月日, 性別, 郵便, 住所１, 住所２, 電話)
  VALUES (1001, 1, 100101, '1001', N'山田　太郎', N'ヤマダ　タロウ', '1980/04/05', N'1 男性',
  EncryptByKey(@k, N'100-0001'), EncryptByKey(@k, N'東京都千代田区'), EncryptByKey(@k, N'千代田１－１'), EncryptByKey(@k, N'03-0000-0001'));
INSERT INTO 保険 (患者番号, カルテ番号, 種別１, 使用人, 負担割合, 最大負担, 保険者番号, 保険記号, 保険番号, 市町村, 予備, 被保険者, 有効期限, 資格取得, 受診科, 見出し, 本人家族, 負担)
  VALUES (1001, 100101, N'1 社国', N'1 本人', N'3', N'同額', '06123456', N'ＡＢ', N'１２３', '01', '', N'山田　太郎', '', '2020/04/01', N'内科', N'1 無題', N'2 本外', 30);
-- 1002: the result's card 100201 is not the current 100202 (second matching step).
INSERT INTO 名簿 (患者番号, 保険枚数, カルテ番号, 患者ＩＤ, 氏名, フリガナ, 生年月日, 性別, 郵便, 住所１, 住所２)
  VALUES (1002, 2, 100202, '1002', N'佐藤　花子', N'サトウ　ハナコ', '1975/11/20', N'2 女性',
  EncryptByKey(@k, N'160-0022'), EncryptByKey(@k, N'東京都新宿区'), EncryptByKey(@k, N'新宿２－２'));
INSERT INTO 保険 (患者番号, カルテ番号, 種別１, 使用人, 保険者番号, 保険記号, 保険番号, 市町村, 受診科, 見出し, 本人家族)
  VALUES (1002, 100201, N'3 後期', N'1 本人', '39131015', N'', N'１２３４５', '', N'内科', N'1 無題', N'2 本外');
INSERT INTO 保険 (患者番号, カルテ番号, 種別１, 使用人, 保険者番号, 保険記号, 保険番号, 市町村, 受診科, 見出し, 本人家族)
  VALUES (1002, 100202, N'1 社国', N'1 本人', '01130012', N'１２', N'３４', '', N'内科', N'2 無題', N'2 本外');
-- 1003: no card matches, name, birth date and sex do (third matching step: a new card 100302).
INSERT INTO 名簿 (患者番号, 保険枚数, カルテ番号, 患者ＩＤ, 氏名, フリガナ, 生年月日, 性別, 郵便, 住所１, 住所２)
  VALUES (1003, 1, 100301, '1003', N'鈴木　一郎', N'スズキ　イチロウ', '1950/01/15', N'1 男性',
  EncryptByKey(@k, N'530-0001'), EncryptByKey(@k, N'大阪府大阪市北区'), EncryptByKey(@k, N'梅田３－３'));
INSERT INTO 保険 (患者番号, カルテ番号, 種別１, 使用人, 保険者番号, 保険記号, 保険番号, 市町村, 受診科, 見出し, 本人家族)
  VALUES (1003, 100301, N'1 社国', N'1 本人', '32111111', N'９', N'８７', '', N'外科', N'1 無題', N'2 本外');
INSERT INTO 傷病名 (患者番号, 病名, 保険頁) VALUES (1003, N'高血圧症', 'A1');
INSERT INTO 傷病名 (患者番号, 病名, 保険頁) VALUES (1003, N'糖尿病', 'A1');
CLOSE SYMMETRIC KEY Record_Key;
