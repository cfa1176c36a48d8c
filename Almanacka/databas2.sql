CREATE TABLE TableDatum (
    Anteckningar MEMO,
    Birth BIT,
    Datum VARCHAR(50) NOT NULL PRIMARY KEY,
    Dinner BIT,
    Meet BIT
);
