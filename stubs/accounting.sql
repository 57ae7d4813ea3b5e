-- Stand-in for the accounting system's database behind the ODBC DSN: the tables and columns
-- that the program's SQL and the shipped labels read, with a little sample data, for PostgreSQL.
CREATE SCHEMA admin;

-- Dialect pieces the program's SQL uses: '+' joins text (a CHAR keeps its padding), len() counts
-- characters without the trailing blanks.
CREATE OPERATOR + (LEFTARG = text, RIGHTARG = text, PROCEDURE = textcat);
CREATE FUNCTION charcat(bpchar, text) RETURNS text AS 'SELECT format(''%s%s'', $1, $2)' LANGUAGE SQL IMMUTABLE;
CREATE OPERATOR + (LEFTARG = bpchar, RIGHTARG = text, PROCEDURE = charcat);
CREATE FUNCTION len(text) RETURNS integer AS 'SELECT length(rtrim($1))' LANGUAGE SQL IMMUTABLE;

CREATE TABLE admin.systemprodoptions (prdmultiloc CHAR(1));
INSERT INTO admin.systemprodoptions VALUES ('Y');

CREATE TABLE admin.Location_Name (Code CHAR(3), Description CHAR(30));
INSERT INTO admin.Location_Name VALUES ('   ', 'Head office'), ('NTH', 'North store');

CREATE TABLE admin.PRODUCTGroup_Name (Code CHAR(5), Description CHAR(30));
INSERT INTO admin.PRODUCTGroup_Name VALUES ('FRUIT', 'Fruit and vegetables'), ('TOOLS', 'Hand tools');

CREATE TABLE admin.PRODUCT_MASTER (
    Code CHAR(10), Description CHAR(40), Location CHAR(3), inactive SMALLINT,
    SalesPrice1 NUMERIC(12,2), SalesPrice2 NUMERIC(12,2), SalesPrice3 NUMERIC(12,2),
    SalesPrice4 NUMERIC(12,2), SalesPrice5 NUMERIC(12,2), SalesPrice6 NUMERIC(12,2),
    productgroup CHAR(5), binloc CHAR(6), qtyinstock INTEGER);
INSERT INTO admin.PRODUCT_MASTER VALUES
    ('APPLE', 'Red apples 1kg',       '   ', 0,  4.50,  4.00,  3.80, 0, 0, 0, 'FRUIT', 'A01', 12),
    ('BANANA', 'Bananas 1kg',         '   ', 0,  3.20,  3.00,  2.90, 0, 0, 0, 'FRUIT', 'A02', 0),
    ('CARROT', 'Carrots 500g',        '   ', 0,  1.80,  1.60,  1.50, 0, 0, 0, 'FRUIT', 'A03', -2),
    ('HAMMER', 'Claw hammer 450g',    '   ', 0, 24.95, 22.00, 20.00, 0, 0, 0, 'TOOLS', 'B01', 3),
    ('PLIERS', 'Combination pliers',  '   ', 0, 15.00, 13.50, 12.00, 0, 0, 0, 'TOOLS', 'B02', 2),
    ('SAW', 'Hand saw 550mm',         '   ', 0, 32.00, 29.00, 27.00, 0, 0, 0, 'TOOLS', 'B03', 1),
    ('OLDFILE', 'Flat file (retired)', '   ', 1,  9.00,  8.00,  7.00, 0, 0, 0, 'TOOLS', 'B04', 5),
    ('DRILL', 'Cordless drill 18V',   'NTH', 0, 89.00, 85.00, 80.00, 0, 0, 0, 'TOOLS', 'N01', 6),
    ('LADDER', 'Step ladder 3 tread', 'NTH', 0, 59.00, 55.00, 52.00, 0, 0, 0, 'TOOLS', 'N02', 4);

CREATE TABLE admin.PRODUCTEXTENSION (Code CHAR(10), Location CHAR(3), Colour CHAR(20), Origin CHAR(20));
INSERT INTO admin.PRODUCTEXTENSION VALUES
    ('APPLE', '   ', 'Red', 'Tasmania'), ('BANANA', '   ', 'Yellow', 'Queensland'),
    ('CARROT', '   ', 'Orange', 'Victoria'), ('HAMMER', '   ', 'Steel', 'Germany'),
    ('PLIERS', '   ', 'Blue', 'Taiwan'), ('SAW', '   ', 'Steel', 'Sweden'),
    ('DRILL', 'NTH', 'Green', 'China'), ('LADDER', 'NTH', 'Silver', 'Australia');

-- No Location column, so the joins in the transaction and stock queries stay unambiguous.
-- HAMMER's check digit is wrong (should be 7); SAW has no barcode.
CREATE TABLE admin.ALTERNATE_PRODUCT_CODES (Code CHAR(10), MasterBarcode CHAR(20));
INSERT INTO admin.ALTERNATE_PRODUCT_CODES VALUES
    ('APPLE', '9300000000019'), ('BANANA', '9300000000026'), ('CARROT', '93000017'),
    ('HAMMER', '9300000000053'), ('PLIERS', '9400000000061'), ('DRILL', '9300000000071'),
    ('LADDER', '9300000000088');

CREATE TABLE admin.PRODUCT_CUSTOMFIELDS (Code CHAR(10), Location CHAR(3), fldno INTEGER, t1 VARCHAR(20), t2 VARCHAR(20));
INSERT INTO admin.PRODUCT_CUSTOMFIELDS VALUES
    ('APPLE', '   ', 1, 'SUP-APL', 'x'), ('APPLE', '   ', 2, 'x', 'Keep cool'),
    ('HAMMER', '   ', 1, 'SUP-HAM', 'x'), ('DRILL', 'NTH', 1, 'SUP-DRL', 'x');

CREATE TABLE admin.product_transactions (
    code CHAR(10), refer CHAR(10), trandate DATE, trantype INTEGER, qty NUMERIC(12,2),
    PurchConv NUMERIC(12,2), Location CHAR(3));
INSERT INTO admin.product_transactions VALUES
    ('APPLE',  'GRN100', '2026-12-01', 17, 6, 2, '   '),
    ('HAMMER', 'GRN100', '2026-12-01', 17, 4, 1, '   '),
    ('SAW',    'GRN100', '2026-12-01', 17, 2, 1, '   '),
    ('BANANA', 'SINV7',  '2026-12-01', 15, 10, 4, '   '),
    ('PLIERS', 'REC3',   '2026-12-02', 5,  3, 1, '   '),
    ('APPLE',  'INV55',  '2026-12-02', 1,  2, 1, '   '),
    ('DRILL',  'GRN200', '2026-12-01', 17, 8, 2, 'NTH');
