-- Seed for the SQL Server stand-in (stubs/sqlserver). Postal codes: 郵便番号 then the three address parts UBINAC_SATI reads by position.
CREATE TABLE 郵便 (郵便番号 NVARCHAR(8), 都道府県 NVARCHAR(10), 市区町村 NVARCHAR(20), 町域 NVARCHAR(40));
INSERT INTO 郵便 VALUES ('100-0001', N'東京都', N'千代田区', N'千代田');
INSERT INTO 郵便 VALUES ('160-0022', N'東京都', N'新宿区', N'新宿');
INSERT INTO 郵便 VALUES ('530-0001', N'大阪府', N'大阪市北区', N'梅田');
INSERT INTO 郵便 VALUES ('150-0002', N'東京都', N'渋谷区', N'渋谷（次のビルを除く）');
