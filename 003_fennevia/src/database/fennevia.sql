-- Archivio iniziale fennevia.dan (SQLite), al posto del database Access (Jet 4.0).
-- Tutte le 28 tabelle con ogni colonna che il programma legge o scrive, comprese quelle che
-- il controllo all'avvio (loading.passi_avvio.vb, passo 29) cerca, e le righe di cui l'avvio ha bisogno.
-- Tipi: Memo e Text di Access -> TEXT (confronti e ordinamenti senza maiuscole, come Jet),
-- Long/Int -> INT, Sì/No -> YESNO (mai Null), Data/ora -> DATETIME (testo ISO),
-- Contatore -> INTEGER PRIMARY KEY AUTOINCREMENT.
-- Si applica con: sqlite3 fennevia.dan < fennevia.sql

BEGIN;

-- documenti, memo ed eventi da ricordare
CREATE TABLE doc (
  id INTEGER PRIMARY KEY AUTOINCREMENT,
  descrizione TEXT COLLATE NOCASE,
  categorie TEXT COLLATE NOCASE,
  documento TEXT COLLATE NOCASE,
  data DATETIME,
  datascadenza DATETIME,
  -- 01/01/2000 00:00 = nessuna data di inserimento per i lettori (l'unione dei documenti non la scrive)
  data_inserimento DATETIME DEFAULT '2000-01-01 00:00:00',
  ricorda YESNO NOT NULL DEFAULT 0,
  in_rilievo YESNO NOT NULL DEFAULT 0,
  crypt YESNO NOT NULL DEFAULT 0,
  doc_entrata YESNO NOT NULL DEFAULT 0,
  documento_criptato YESNO NOT NULL DEFAULT 0,
  visualizza INT DEFAULT 0,
  giorni_promemoria INT,
  id_carpetta INT DEFAULT 0,
  id_associato INT DEFAULT 0,
  id_fascicolo INT DEFAULT 0,
  id_sottofascicolo INT DEFAULT 0,
  id_legame_memo INT,
  id_gruppo INT DEFAULT 0,
  numeroprotocollo INT,
  annoprotocollo INT,
  nota_file TEXT COLLATE NOCASE,
  testo TEXT COLLATE NOCASE,
  legame_memo TEXT COLLATE NOCASE,
  legame_di_riferimento_con_email TEXT COLLATE NOCASE,
  protezione TEXT COLLATE NOCASE,
  documento_md5 TEXT COLLATE NOCASE,
  autore TEXT COLLATE NOCASE
);

-- una riga per modifica: id è quello del documento e si ripete (nessuna chiave)
CREATE TABLE doc_logmodifiche (
  id INT,
  descrizione TEXT COLLATE NOCASE,
  categorie TEXT COLLATE NOCASE,
  documento TEXT COLLATE NOCASE,
  data DATETIME,
  datascadenza DATETIME,
  data_inserimento DATETIME,
  ricorda YESNO NOT NULL DEFAULT 0,
  in_rilievo YESNO NOT NULL DEFAULT 0,
  crypt YESNO NOT NULL DEFAULT 0,
  doc_entrata YESNO NOT NULL DEFAULT 0,
  documento_criptato YESNO NOT NULL DEFAULT 0,
  visualizza INT,
  giorni_promemoria INT,
  id_carpetta INT,
  id_associato INT,
  id_fascicolo INT,
  id_sottofascicolo INT,
  id_legame_memo INT,
  id_gruppo INT,
  numeroprotocollo INT,
  annoprotocollo INT,
  nota_file TEXT COLLATE NOCASE,
  testo TEXT COLLATE NOCASE,
  legame_memo TEXT COLLATE NOCASE,
  legame_di_riferimento_con_email TEXT COLLATE NOCASE,
  protezione TEXT COLLATE NOCASE,
  documento_md5 TEXT COLLATE NOCASE,
  autore TEXT COLLATE NOCASE,
  id_doc INT,
  data_modifica DATETIME,
  autore_modifica TEXT COLLATE NOCASE,
  elemento_eliminato YESNO NOT NULL DEFAULT 0
);

CREATE TABLE allegati (
  id INTEGER PRIMARY KEY AUTOINCREMENT,
  id_documento INT,
  titoloallegato TEXT COLLATE NOCASE,
  percorso_allegato TEXT COLLATE NOCASE,
  documento_md5 TEXT COLLATE NOCASE
);

CREATE TABLE allegati_logmodifiche (
  id INT,
  id_documento INT,
  titoloallegato TEXT COLLATE NOCASE,
  percorso_allegato TEXT COLLATE NOCASE,
  documento_md5 TEXT COLLATE NOCASE,
  id_doc INT,
  data_modifica DATETIME,
  autore_modifica TEXT COLLATE NOCASE,
  elemento_eliminato YESNO NOT NULL DEFAULT 0
);

-- raccoglitori: categorie (carpette), carpette (sottocarpette), fascicoli, sottofascicoli
CREATE TABLE categorie (
  id INTEGER PRIMARY KEY AUTOINCREMENT,
  categorie TEXT COLLATE NOCASE,
  icona TEXT COLLATE NOCASE,
  psw TEXT COLLATE NOCASE,
  id_gruppo INT DEFAULT 0
);

CREATE TABLE carpette (
  id INTEGER PRIMARY KEY AUTOINCREMENT,
  categorie TEXT COLLATE NOCASE,
  nomecarpetta TEXT COLLATE NOCASE,
  icona TEXT COLLATE NOCASE,
  psw TEXT COLLATE NOCASE,
  id_categoria INT,
  id_gruppo INT DEFAULT 0
);

CREATE TABLE fascicolo (
  id INTEGER PRIMARY KEY AUTOINCREMENT,
  id_associato INT,
  nomefascicolo TEXT COLLATE NOCASE,
  icona TEXT COLLATE NOCASE,
  id_gruppo INT DEFAULT 0
);

CREATE TABLE sottofascicolo (
  id INTEGER PRIMARY KEY AUTOINCREMENT,
  id_carpetta INT,
  id_sottocarpetta INT,
  id_fascicolo INT,
  nomesottofascicolo TEXT COLLATE NOCASE,
  icona TEXT COLLATE NOCASE,
  id_gruppo INT DEFAULT 0
);

CREATE TABLE gruppo_documenti (
  id INTEGER PRIMARY KEY AUTOINCREMENT,
  nomegruppo TEXT COLLATE NOCASE
);

CREATE TABLE gruppo_contenitori (
  id INTEGER PRIMARY KEY AUTOINCREMENT,
  nomegruppo TEXT COLLATE NOCASE,
  legame_gruppo TEXT COLLATE NOCASE
);

CREATE TABLE preferiti (
  id INTEGER PRIMARY KEY AUTOINCREMENT,
  id_documento INT,
  data DATETIME
);

CREATE TABLE qrcode (
  id INTEGER PRIMARY KEY AUTOINCREMENT,
  codice TEXT COLLATE NOCASE,
  descrizione TEXT COLLATE NOCASE,
  titolo TEXT COLLATE NOCASE,
  idcarpetta INT,
  idsottocarpetta INT,
  idfascicolo INT,
  idsottofascicolo INT,
  data DATETIME,
  datascadenza DATETIME,
  giorni_promemoria INT,
  nota_promemoria TEXT COLLATE NOCASE,
  autosave YESNO NOT NULL DEFAULT 0
);

-- licenze, utenti, impostazioni
CREATE TABLE attivazione (
  id INTEGER PRIMARY KEY AUTOINCREMENT,
  codiceattivazione TEXT COLLATE NOCASE,
  id_postazione TEXT COLLATE NOCASE
);

CREATE TABLE attivazione_esito (
  id INTEGER PRIMARY KEY AUTOINCREMENT,
  id_postazione TEXT COLLATE NOCASE,
  testo TEXT COLLATE NOCASE,
  data DATETIME,
  nome_pc TEXT COLLATE NOCASE,
  nome_utente TEXT COLLATE NOCASE,
  sistema_operativo TEXT COLLATE NOCASE
);

CREATE TABLE impostazioni (
  id INTEGER PRIMARY KEY AUTOINCREMENT,
  loginattiva TEXT COLLATE NOCASE
);

-- i diritti sono testo ("True"/"False"), come nel CREATE TABLE di loading.passi_avvio.vb
CREATE TABLE utenti (
  id INTEGER PRIMARY KEY AUTOINCREMENT,
  nome TEXT COLLATE NOCASE,
  cognome TEXT COLLATE NOCASE,
  nomeutente TEXT COLLATE NOCASE,
  password_utente TEXT COLLATE NOCASE,
  email_untente TEXT COLLATE NOCASE,
  raccoglitori_inserisci TEXT COLLATE NOCASE,
  raccoglitori_modifica TEXT COLLATE NOCASE,
  raccoglitori_elimina TEXT COLLATE NOCASE,
  documenti_inserisci TEXT COLLATE NOCASE,
  documenti_modifica TEXT COLLATE NOCASE,
  documenti_elimina TEXT COLLATE NOCASE,
  accessogestioneutenti TEXT COLLATE NOCASE,
  accesso_archivio_password TEXT COLLATE NOCASE,
  accesso_rubrica TEXT COLLATE NOCASE,
  modifica_impostazioni TEXT COLLATE NOCASE,
  visualizza_log TEXT COLLATE NOCASE,
  visualizza_cronologia TEXT COLLATE NOCASE,
  accesso_applicativo_promemoria TEXT COLLATE NOCASE,
  datacreazione DATETIME,
  mem_password TEXT COLLATE NOCASE,
  icona TEXT COLLATE NOCASE
);

CREATE TABLE gestione_password (
  id INTEGER PRIMARY KEY AUTOINCREMENT,
  titolo TEXT COLLATE NOCASE,
  descr TEXT COLLATE NOCASE,
  pass TEXT COLLATE NOCASE,
  icona INT,
  username TEXT COLLATE NOCASE
);

CREATE TABLE partner (
  id INTEGER PRIMARY KEY AUTOINCREMENT,
  codice TEXT COLLATE NOCASE,
  sitoweb TEXT COLLATE NOCASE,
  intestazione TEXT COLLATE NOCASE,
  emailpartner TEXT COLLATE NOCASE,
  emailassistenza TEXT COLLATE NOCASE,
  numtel TEXT COLLATE NOCASE,
  numcel TEXT COLLATE NOCASE,
  piva TEXT COLLATE NOCASE,
  cap TEXT COLLATE NOCASE,
  data DATETIME,
  via TEXT COLLATE NOCASE,
  citta TEXT COLLATE NOCASE,
  prov TEXT COLLATE NOCASE,
  pivacliente TEXT COLLATE NOCASE,
  attiva YESNO NOT NULL DEFAULT 0
);

CREATE TABLE codiceidentificativo (
  id INTEGER PRIMARY KEY AUTOINCREMENT,
  codice TEXT COLLATE NOCASE
);

CREATE TABLE aggiornamento (
  id INTEGER PRIMARY KEY AUTOINCREMENT,
  versione TEXT COLLATE NOCASE,
  data DATETIME,
  idinstallazione TEXT COLLATE NOCASE
);

CREATE TABLE backup (
  id INTEGER PRIMARY KEY AUTOINCREMENT,
  db TEXT COLLATE NOCASE,
  doc TEXT COLLATE NOCASE,
  data DATETIME
);

-- posta
CREATE TABLE parametri_posta_uscita (
  id INTEGER PRIMARY KEY AUTOINCREMENT,
  nome_utente TEXT COLLATE NOCASE,
  passw TEXT COLLATE NOCASE,
  host TEXT COLLATE NOCASE,
  porta INT,
  protezione YESNO NOT NULL DEFAULT 0,
  attiva YESNO NOT NULL DEFAULT 0
);

CREATE TABLE account_email (
  id INTEGER PRIMARY KEY AUTOINCREMENT,
  username TEXT COLLATE NOCASE,
  pass TEXT COLLATE NOCASE,
  protezione TEXT COLLATE NOCASE,
  server TEXT COLLATE NOCASE,
  porta INT
);

CREATE TABLE rubrica_email (
  id INTEGER PRIMARY KEY AUTOINCREMENT,
  nome_cognome TEXT COLLATE NOCASE,
  email TEXT COLLATE NOCASE,
  tel TEXT COLLATE NOCASE,
  cel TEXT COLLATE NOCASE,
  fax TEXT COLLATE NOCASE,
  via TEXT COLLATE NOCASE,
  cap TEXT COLLATE NOCASE,
  localita TEXT COLLATE NOCASE,
  nota TEXT COLLATE NOCASE
);

CREATE TABLE send_mail (
  id INTEGER PRIMARY KEY AUTOINCREMENT,
  email_mittente TEXT COLLATE NOCASE,
  email_destinatario TEXT COLLATE NOCASE,
  allegato TEXT COLLATE NOCASE,
  messaggio TEXT COLLATE NOCASE,
  data DATETIME,
  oggetto TEXT COLLATE NOCASE,
  id_documento INT
);

CREATE TABLE protocollo_email_entrata (
  id INTEGER PRIMARY KEY AUTOINCREMENT,
  numero_protocollo INT,
  email TEXT COLLATE NOCASE,
  datainserimento DATETIME,
  anno INT,
  ultima_modifica TEXT COLLATE NOCASE,
  da TEXT COLLATE NOCASE,
  oggetto TEXT COLLATE NOCASE,
  data DATETIME,
  A TEXT COLLATE NOCASE,
  Mittente TEXT COLLATE NOCASE,
  msg TEXT COLLATE NOCASE
);

CREATE TABLE protocollo_email_uscita (
  id INTEGER PRIMARY KEY AUTOINCREMENT,
  numero_protocollo INT,
  email TEXT COLLATE NOCASE,
  da TEXT COLLATE NOCASE,
  oggetto TEXT COLLATE NOCASE,
  data DATETIME,
  datainserimento DATETIME,
  anno INT,
  ultima_modifica TEXT COLLATE NOCASE,
  A TEXT COLLATE NOCASE,
  Mittente TEXT COLLATE NOCASE,
  msg TEXT COLLATE NOCASE
);

CREATE TABLE protocollo_anno (
  id INTEGER PRIMARY KEY AUTOINCREMENT,
  anno INT
);

-- righe iniziali

-- 1: login attivo, SHA1(MD5("Abilitalogin")); 2: modifica eventi spenta, SHA1(MD5("disablededitevento"))
-- (MD5 e SHA1 di loading.caricamento_hash_timer.vb)
INSERT INTO impostazioni (id, loginattiva) VALUES
  (1, 'f3-f8-65-57-11f8-65-57-11-8165-57-11-81-c357-11-81-c3-de11-81-c3-de-9f81-c3-de-9f-aec3-de-9f-ae-0ade-9f-ae-0a-3b9f-ae-0a-3b-4bae-0a-3b-4b-9c0a-3b-4b-9c-ac3b-4b-9c-ac-044b-9c-ac-04-34'),
  (2, '44-e1-67-2b-84e1-67-2b-84-ad67-2b-84-ad-f22b-84-ad-f2-5684-ad-f2-56-5fad-f2-56-5f-36f2-56-5f-36-9856-5f-36-98-785f-36-98-78-a336-98-78-a3-2f98-78-a3-2f-3778-a3-2f-37-ffa3-2f-37-ff-be');

-- cartelle riservate (Eventi e Memo nascoste nell'elenco, l'Archivio E-mail vi compare)
INSERT INTO categorie (categorie, icona, psw, id_gruppo) VALUES
  ('Eventi da ricordare', '0', '', 0),
  ('Memo', '20', '', 0),
  ('Archivio E-mail', '37', '', 0);

-- Amministratore, password "admin": SHA1(MD5("admin")) come in loading.passi_avvio.vb
INSERT INTO utenti (nome, cognome, nomeutente, password_utente, email_untente,
  raccoglitori_inserisci, raccoglitori_modifica, raccoglitori_elimina,
  documenti_inserisci, documenti_modifica, documenti_elimina,
  accessogestioneutenti, accesso_archivio_password, accesso_rubrica, modifica_impostazioni,
  visualizza_log, visualizza_cronologia, accesso_applicativo_promemoria, datacreazione, icona)
VALUES ('Amministratore', '', 'Amministratore',
  'f0-10-88-03-9310-88-03-93-d188-03-93-d1-0003-93-d1-00-6d93-d1-00-6d-51d1-00-6d-51-d400-6d-51-d4-d56d-51-d4-d5-aa51-d4-d5-aa-3dd4-d5-aa-3d-99d5-aa-3d-99-c0aa-3d-99-c0-9e3d-99-c0-9e-3d',
  '', 'True', 'True', 'True', 'True', 'True', 'True', 'True', 'True', 'True', 'True', 'True', 'True', 'True',
  datetime('now', 'localtime'), 'user.png');

-- 1: nessun codice di attivazione (il programma resta non attivato);
-- 2: la vecchia password dell'amministratore, SHA1(MD5("admin"))
INSERT INTO attivazione (id, codiceattivazione, id_postazione) VALUES
  (1, '', ''),
  (2, 'f0-10-88-03-9310-88-03-93-d188-03-93-d1-0003-93-d1-00-6d93-d1-00-6d-51d1-00-6d-51-d400-6d-51-d4-d56d-51-d4-d5-aa51-d4-d5-aa-3dd4-d5-aa-3d-99d5-aa-3d-99-c0aa-3d-99-c0-9e3d-99-c0-9e-3d', '');

-- posta in uscita spenta (porta 25), come la crea loading.passi_avvio.vb
INSERT INTO parametri_posta_uscita (id, porta, protezione, attiva) VALUES (1, 25, 0, 0);

-- partner non attivo: i dati restano vuoti
INSERT INTO partner (id, data, attiva) VALUES (1, datetime('now', 'localtime'), 0);

-- codice casuale di questa installazione + "_" + data, come in loading.passi_avvio.vb
INSERT INTO codiceidentificativo (id, codice) VALUES
  (1, lower(hex(randomblob(23))) || '_' || strftime('%d_%m_%Y %H_%M_%S', 'now', 'localtime'));

COMMIT;
