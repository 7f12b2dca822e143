-- MyGprs.mdb: archive of the parameters (one row per Ident) and of the event reads (clsOleDB).
CREATE TABLE TabParam (id INTEGER PRIMARY KEY AUTOINCREMENT, Codice TEXT, Ident TEXT, Tipo TEXT, Tempo TEXT, Versione TEXT, Parametri TEXT, NoteInst TEXT);
CREATE TABLE TabEventi (id INTEGER PRIMARY KEY AUTOINCREMENT, Codice TEXT, Ident TEXT, Tempo TEXT, Eventi TEXT, NoteInst TEXT);
