-- SOLROVIO.db: the price history (ABTable) and the stored combo indexes (Features).
CREATE TABLE ABTable (
    ID1 INTEGER PRIMARY KEY,
    Date1 DATETIME,
    NTClose DOUBLE,
    NTAdjClose DOUBLE,
    NTAdjFactor DOUBLE,
    JDSUClose DOUBLE,
    JDSUAdjClose DOUBLE,
    JDSUAdjFactor DOUBLE,
    SharesNT DOUBLE,
    SharesDSU DOUBLE,
    Cash1 DECIMAL,
    Value1 DECIMAL,
    Signal1 VARCHAR(15),
    DR DOUBLE,
    Lo DOUBLE,
    FR DOUBLE,
    Hi DOUBLE
);

CREATE TABLE Features (
    ID INTEGER PRIMARY KEY,
    ComboBox1SelectedItemIndex SMALLINT,
    ComboBox2SelectedItemIndex SMALLINT,
    ComboBox3SelectedItemIndex SMALLINT,
    ComboBox4SelectedItemIndex SMALLINT,
    ComboBox5SelectedItemIndex SMALLINT,
    ComboBox6SelectedItemIndex SMALLINT
);

INSERT INTO Features VALUES (1, 0, 0, 0, 0, 0, 0);

INSERT INTO ABTable VALUES (1, '1993-11-17 00:00:00', 50.00, 50.00, 1, 25.00, 25.00, 1, 0, 0, 10000, 10000, '100% Cash',
    25.00 / 50.00, 25.00 / 50.00 * (1 - 5.0 / 100), 25.00 / 50.00, 25.00 / 50.00 * (1 + 5.0 / 100));
INSERT INTO ABTable VALUES (2, '1993-11-18 00:00:00', 50.50, 50.50, 1, 25.10, 25.10, 1, 0, 0, 10000, 10000, '100% Cash',
    25.10 / 50.50, 25.10 / 50.50 * (1 - 5.0 / 100), 25.10 / 50.50, 25.10 / 50.50 * (1 + 5.0 / 100));
