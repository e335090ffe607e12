CREATE TABLE adminuser (ID INTEGER PRIMARY KEY, name TEXT, password TEXT);
CREATE TABLE drug (ID INTEGER PRIMARY KEY, name TEXT, amount INTEGER);
INSERT INTO adminuser (name, password) VALUES ('admin', 'admin');
