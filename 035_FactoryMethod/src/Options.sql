CREATE TABLE Options (Key TEXT, Value TEXT);
