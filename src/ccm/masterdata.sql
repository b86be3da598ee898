CREATE TABLE masterdata (name TEXT, ctno INTEGER, waight INTEGER, cal INTEGER);
INSERT INTO masterdata VALUES ('りんご', 1, 100, 54);
INSERT INTO masterdata VALUES ('バナナ', 1, 100, 86);
INSERT INTO masterdata VALUES ('みかん', 1, 100, 46);
INSERT INTO masterdata VALUES ('にんじん', 2, 100, 37);
INSERT INTO masterdata VALUES ('キャベツ', 2, 100, 23);
INSERT INTO masterdata VALUES ('トマト', 2, 100, 19);
