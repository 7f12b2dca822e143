-- IdTable.mdb: Contact-ID event codes and their descriptions (formBase ReadIdTable), loaded from CodiceIDP.txt.
CREATE TABLE CodiceIDP (Code TEXT, Descrizione TEXT);
