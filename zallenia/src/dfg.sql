CREATE TABLE files (code INTEGER PRIMARY KEY AUTOINCREMENT, name TEXT);
CREATE TABLE out (code INTEGER PRIMARY KEY AUTOINCREMENT, name TEXT);
CREATE TABLE pcode (code INTEGER PRIMARY KEY AUTOINCREMENT, name TEXT);
CREATE TABLE main (file_number INTEGER, document_number INTEGER, document_address TEXT, document_date DATETIME, d_number TEXT, document_case INTEGER, few INTEGER, hm INTEGER);
CREATE TABLE pp (file_number INTEGER, document_number INTEGER, pictureto INTEGER);
