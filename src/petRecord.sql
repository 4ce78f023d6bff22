-- The pet database (petRecord.mdb beside the program), made by the build with the sqlite3 tool.
CREATE TABLE pets (id INTEGER PRIMARY KEY AUTOINCREMENT, fname TEXT DEFAULT '', dateofbirth TEXT DEFAULT '', pettype TEXT DEFAULT '', petbreed TEXT DEFAULT '', purchasedfrom TEXT DEFAULT '', purchasedate TEXT DEFAULT '', pedigree INTEGER DEFAULT 0, defaultcaption TEXT DEFAULT '');
CREATE TABLE PetType (PetType TEXT DEFAULT '');
CREATE TABLE PetBreed (PetType TEXT DEFAULT '', PetBreed TEXT DEFAULT '');
CREATE TABLE album (id INTEGER PRIMARY KEY AUTOINCREMENT, fname TEXT DEFAULT '', scaption TEXT DEFAULT '', sDescription TEXT DEFAULT '', spicture BLOB, sdate TEXT DEFAULT '');
CREATE TABLE awards (id INTEGER PRIMARY KEY AUTOINCREMENT, fname TEXT DEFAULT '', award TEXT DEFAULT '', prize TEXT DEFAULT '', spicture BLOB, sdate TEXT DEFAULT '');
CREATE TABLE scans (id INTEGER PRIMARY KEY AUTOINCREMENT, fname TEXT DEFAULT '', scaption TEXT DEFAULT '', sDescription TEXT DEFAULT '', spicture BLOB, extension TEXT DEFAULT '', sdate TEXT DEFAULT '');
CREATE TABLE notes (id INTEGER PRIMARY KEY AUTOINCREMENT, fname TEXT DEFAULT '', sdate TEXT DEFAULT '', snotes TEXT DEFAULT '');
CREATE TABLE expenditures (id INTEGER PRIMARY KEY AUTOINCREMENT, fname TEXT DEFAULT '', expendituretype TEXT DEFAULT '', cost REAL DEFAULT 0, notes TEXT DEFAULT '', sdate TEXT DEFAULT '');
CREATE TABLE medicals (fname TEXT PRIMARY KEY, idealweight TEXT DEFAULT '', currentweight TEXT DEFAULT '', vetname TEXT DEFAULT '');
CREATE TABLE vets (vetname TEXT PRIMARY KEY, vetphonenumber TEXT DEFAULT '');
CREATE TABLE vaccinations (id INTEGER PRIMARY KEY AUTOINCREMENT, fname TEXT DEFAULT '', vaccinationfor TEXT DEFAULT '', productused TEXT DEFAULT '', sdate TEXT DEFAULT '');
CREATE TABLE vetvisits (id INTEGER PRIMARY KEY AUTOINCREMENT, fname TEXT DEFAULT '', reason TEXT DEFAULT '', treatment TEXT DEFAULT '', medication TEXT DEFAULT '', sdate TEXT DEFAULT '');
CREATE TABLE healthissues (id INTEGER PRIMARY KEY AUTOINCREMENT, fname TEXT DEFAULT '', problem TEXT DEFAULT '', saction TEXT DEFAULT '', sresult TEXT DEFAULT '', sdate TEXT DEFAULT '');
CREATE TABLE worming (id INTEGER PRIMARY KEY AUTOINCREMENT, fname TEXT DEFAULT '', treatmentfor TEXT DEFAULT '', productused TEXT DEFAULT '', sdate TEXT DEFAULT '');
