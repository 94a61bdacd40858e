-- Detail database (MariaDB): tables of the mapped entities and of what the screens read.
-- Loaded first into database Detail. Booleans BOOLEAN, money DECIMAL(19,2), article ids BIGINT.

-- Stores
CREATE TABLE FournMag (
  id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  raison_Sociale VARCHAR(50) NOT NULL
);

-- Session filters (uId = CONNECTION_ID())
CREATE TABLE FilterMag (
  id INT NOT NULL,
  uId INT NOT NULL,
  PRIMARY KEY (id, uId)
);

CREATE TABLE FilterPeriode (
  uId INT NOT NULL PRIMARY KEY,
  dateDeb DATETIME NOT NULL,
  dateFin DATETIME NOT NULL
);

-- Sellers
CREATE TABLE Vendeur (
  id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  nom VARCHAR(20) NOT NULL,
  prenom VARCHAR(20),
  adresse VARCHAR(50),
  adresse2 VARCHAR(50),
  cp VARCHAR(10),
  ville VARCHAR(20),
  tel1 VARCHAR(20),
  tel2 VARCHAR(20),
  actif BOOLEAN NOT NULL DEFAULT 1,
  idMag INT NOT NULL,
  password VARCHAR(50)
);

-- Time clock of the sellers
CREATE TABLE Pointeuse (
  id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  idVendeur INT NOT NULL,
  dateHeure DATETIME NOT NULL,
  KEY (idVendeur)
);

-- Users of the program: password is SHA2(password, 256) in hex; access = slBase.UserAccess (1 wr, 2 A_REFERENT)
CREATE TABLE Utilisateur (
  id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  nom VARCHAR(50) NOT NULL,
  password CHAR(64) NOT NULL,
  access INT NOT NULL
);

-- Articles: Model holds the description, Article a colour/size of a model
CREATE TABLE Model (
  id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  description VARCHAR(100) NOT NULL,
  idSousCat INT
);

CREATE TABLE Article (
  id BIGINT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  idMod INT NOT NULL,
  idCoul INT NOT NULL DEFAULT 0,
  idTail INT NOT NULL DEFAULT 0,
  idLong INT,
  dernierPA DECIMAL(19,2) NOT NULL DEFAULT 0,
  pVente DECIMAL(19,2) NOT NULL DEFAULT 0,
  codeB_EAN VARCHAR(15),
  visible BOOLEAN,
  KEY (idMod)
);

CREATE TABLE SousCategorie (
  id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  libelle VARCHAR(50) NOT NULL
);

-- Criteria of a model
CREATE TABLE Mod_Crit (
  idMod INT NOT NULL,
  idCrit INT NOT NULL,
  PRIMARY KEY (idMod, idCrit)
);

-- Stock of an article in a store
CREATE TABLE Stock (
  idArt BIGINT NOT NULL,
  idMag INT NOT NULL,
  qtt DECIMAL(19,2) NOT NULL DEFAULT 0,
  PRIMARY KEY (idArt, idMag)
);

-- Tills: one per store and day
CREATE TABLE Caisse (
  id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  idMag INT NOT NULL,
  dateCaisse DATETIME NOT NULL,
  closed BOOLEAN NOT NULL DEFAULT 0,
  hasStats BOOLEAN NOT NULL DEFAULT 0,
  UNIQUE KEY (idMag, dateCaisse)
);

-- Till posts; options is a set of ECaisse.PosteOptions bits (1 = DeclarationAveugle, blind closure declaration)
CREATE TABLE Poste (
  id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  nom VARCHAR(30) NOT NULL,
  idMag INT NOT NULL DEFAULT 0,
  assigned BOOLEAN NOT NULL DEFAULT 0,
  options INT NOT NULL DEFAULT 0
);

-- Tickets (sales); annule = cancelled sale
CREATE TABLE Ticket (
  id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  idCaisse INT NOT NULL,
  idVendeur INT NOT NULL,
  dateTicket DATETIME NOT NULL,
  montant DECIMAL(19,2) NOT NULL,
  annule BOOLEAN NOT NULL DEFAULT 0,
  KEY (idCaisse),
  KEY (idVendeur)
);

-- Ticket lines; idArt NULL = "divers" line (miscellaneous sale, no real article; libelle says what)
CREATE TABLE TicketLigne (
  id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  idTicket INT NOT NULL,
  idArt BIGINT,
  libelle VARCHAR(100),
  qte INT NOT NULL DEFAULT 1,
  pVente DECIMAL(19,2) NOT NULL,
  idTypeRemise INT,
  KEY (idTicket)
);

CREATE TABLE TypeRemise (
  id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  libelle VARCHAR(50) NOT NULL
);

-- Payments of a ticket by payment type (typeRegl: 'Espèces', 'CB', 'Chèque', ...)
CREATE TABLE TicketReglement (
  id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  idTicket INT NOT NULL,
  typeRegl VARCHAR(20) NOT NULL,
  montant DECIMAL(19,2) NOT NULL,
  KEY (idTicket)
);

-- Amounts declared at the till's closure, by payment type (same typeRegl values as TicketReglement)
CREATE TABLE CaisseCloture (
  id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  idCaisse INT NOT NULL,
  typeRegl VARCHAR(20) NOT NULL,
  montant DECIMAL(19,2) NOT NULL,
  KEY (idCaisse)
);

-- Sales targets of a store
CREATE TABLE Objectif (
  id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  idMag INT NOT NULL,
  mois DATETIME NOT NULL,
  montant DECIMAL(19,2) NOT NULL
);

-- Credit notes / deposits
CREATE TABLE AvAc (
  id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  idMag INT NOT NULL,
  montant DECIMAL(19,2) NOT NULL
);

-- Town-hall vouchers
CREATE TABLE BonMairie (
  id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  idMag INT NOT NULL,
  montant DECIMAL(19,2) NOT NULL
);

CREATE TABLE FactureAvoir (
  id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  idMag INT NOT NULL,
  montant DECIMAL(19,2) NOT NULL
);

-- Free delivery lines
CREATE TABLE LigneLivrLibre (
  id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  idMag INT NOT NULL,
  description VARCHAR(100) NOT NULL
);

CREATE TABLE LivraisonRetour (
  id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  idMag INT NOT NULL,
  dateOp DATETIME NOT NULL
);

-- Inventory logs and their rows (ecart = counted - expected)
CREATE TABLE InventLog (
  id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  idMag INT NOT NULL,
  dateOp DATETIME NOT NULL,
  description VARCHAR(100) NOT NULL
);

CREATE TABLE InventLogDetail (
  idLog INT NOT NULL,
  idArt BIGINT NOT NULL,
  ecart DECIMAL(19,2) NOT NULL,
  PRIMARY KEY (idLog, idArt)
);

-- Loyalty cards and the lines bought with them
CREATE TABLE CarteFidel (
  id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  nom VARCHAR(50) NOT NULL,
  idMag INT NOT NULL
);

CREATE TABLE CarteFidelDetail (
  id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  idCarteFid INT NOT NULL,
  `date` DATETIME NOT NULL,
  idArt BIGINT,
  description VARCHAR(100),
  idMag INT NOT NULL,
  qte INT NOT NULL,
  pVente DECIMAL(19,2) NOT NULL,
  pVenDu DECIMAL(19,2) NOT NULL,
  utilise BOOLEAN NOT NULL DEFAULT 0,
  idVendeur INT,
  isRemiseBon BOOLEAN NOT NULL DEFAULT 0,
  KEY (idCarteFid)
);

-- SMS campaigns to loyalty-card holders
CREATE TABLE SMSModele (
  id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  texte VARCHAR(160) NOT NULL
);

CREATE TABLE SMSBatch (
  id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  idModele INT NOT NULL,
  dateEnvoi DATETIME NOT NULL
);

CREATE TABLE SMSBatchFidel (
  idBatch INT NOT NULL,
  idCarteFid INT NOT NULL,
  PRIMARY KEY (idBatch, idCarteFid)
);

-- Stores as the till screens list them
CREATE VIEW magView AS SELECT id, raison_Sociale FROM FournMag;
