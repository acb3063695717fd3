CREATE TABLE BerryInfo (No INTEGER, Berry TEXT, Sprout TEXT, Grow TEXT, Bloom TEXT, Complete TEXT, Amount TEXT);
CREATE TABLE BerryRoutes (Route TEXT, Amount INTEGER);
CREATE TABLE MyBerries (Route TEXT, No TEXT, Berry TEXT, Planted TEXT, LastWatered TEXT);
