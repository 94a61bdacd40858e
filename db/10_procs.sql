-- Procedures and views of the Detail screens and data contexts.
-- Searches read the session's stores (FilterMag) and period (FilterPeriode, both days included), uId = CONNECTION_ID().
-- Computed flags go through temporary tables with BOOLEAN columns, so that they reach the caller as bits.

DELIMITER $$

-- Tills of the selected stores over the period: closed, stats validated, holds a "divers" line (idArt NULL)
DROP PROCEDURE IF EXISTS GetCaissePrepStat $$
CREATE PROCEDURE GetCaissePrepStat()
BEGIN
  DROP TEMPORARY TABLE IF EXISTS tmpPrepStat;
  CREATE TEMPORARY TABLE tmpPrepStat (idCaisse INT, idMag INT, raison_Sociale VARCHAR(50), dateCaisse DATETIME,
    closed BOOLEAN, hasStats BOOLEAN, hasDivers BOOLEAN);
  INSERT INTO tmpPrepStat
    SELECT c.id, c.idMag, m.raison_Sociale, c.dateCaisse, c.closed, c.hasStats,
      EXISTS (SELECT 1 FROM Ticket t JOIN TicketLigne l ON l.idTicket = t.id WHERE t.idCaisse = c.id AND l.idArt IS NULL)
    FROM Caisse c
      JOIN FournMag m ON m.id = c.idMag
      JOIN FilterMag f ON f.id = c.idMag AND f.uId = CONNECTION_ID()
      JOIN FilterPeriode p ON p.uId = CONNECTION_ID()
    WHERE DATE(c.dateCaisse) BETWEEN DATE(p.dateDeb) AND DATE(p.dateFin);
  SELECT * FROM tmpPrepStat ORDER BY dateCaisse, raison_Sociale, idCaisse;
  DROP TEMPORARY TABLE tmpPrepStat;
END $$

-- Flags of one till
DROP PROCEDURE IF EXISTS GetCaissePrepStatInfo $$
CREATE PROCEDURE GetCaissePrepStatInfo(idCaisse INT, OUT closed BOOLEAN, OUT hasStats BOOLEAN, OUT hasDivers BOOLEAN)
BEGIN
  SET closed = (SELECT c.closed FROM Caisse c WHERE c.id = idCaisse);
  SET hasStats = (SELECT c.hasStats FROM Caisse c WHERE c.id = idCaisse);
  SET hasDivers = EXISTS (SELECT 1 FROM Ticket t JOIN TicketLigne l ON l.idTicket = t.id
                          WHERE t.idCaisse = idCaisse AND l.idArt IS NULL);
END $$

-- Cancelled sales of the selected stores over the period
DROP PROCEDURE IF EXISTS GetVentesAnnulees $$
CREATE PROCEDURE GetVentesAnnulees()
BEGIN
  SELECT m.raison_Sociale, t.dateTicket, t.montant, CONCAT_WS(' ', v.prenom, v.nom) AS vendeur,
    CAST((SELECT GROUP_CONCAT(CONCAT(IF(l.qte <> 1, CONCAT(l.qte, ' x '), ''), COALESCE(md.description, l.libelle))
                              ORDER BY l.id SEPARATOR ', ')
          FROM TicketLigne l LEFT JOIN Article a ON a.id = l.idArt LEFT JOIN Model md ON md.id = a.idMod
          WHERE l.idTicket = t.id) AS CHAR(1000)) AS articles,
    c.closed, c.idMag, c.id AS idCaisse
  FROM Ticket t
    JOIN Caisse c ON c.id = t.idCaisse
    JOIN FournMag m ON m.id = c.idMag
    JOIN FilterMag f ON f.id = c.idMag AND f.uId = CONNECTION_ID()
    JOIN FilterPeriode p ON p.uId = CONNECTION_ID()
    LEFT JOIN Vendeur v ON v.id = t.idVendeur
  WHERE t.annule AND DATE(t.dateTicket) BETWEEN DATE(p.dateDeb) AND DATE(p.dateFin)
  ORDER BY t.dateTicket;
END $$

-- Access level (slBase.UserAccess) of the user with this password; NULL when there is none
DROP PROCEDURE IF EXISTS CheckPassword $$
CREATE PROCEDURE CheckPassword(password VARCHAR(50), OUT access INT)
BEGIN
  SET access = (SELECT MAX(u.access) FROM Utilisateur u WHERE u.password = SHA2(password, 256));
END $$

-- Stock quantity, purchase price (PA) and sale price (PV) of an article in a store; status 1 for an unknown article
DROP PROCEDURE IF EXISTS GetStockArt $$
CREATE PROCEDURE GetStockArt(idArt BIGINT, idMag INT, OUT qtt DECIMAL(19,2), OUT PA DECIMAL(19,2),
  OUT PV DECIMAL(19,2), OUT RETURN_VALUE INT)
BEGIN
  SET PA = (SELECT a.dernierPA FROM Article a WHERE a.id = idArt);
  SET PV = (SELECT a.pVente FROM Article a WHERE a.id = idArt);
  IF PA IS NULL THEN
    SET qtt = NULL, RETURN_VALUE = 1;
  ELSE
    SET qtt = COALESCE((SELECT s.qtt FROM Stock s WHERE s.idArt = idArt AND s.idMag = idMag), 0), RETURN_VALUE = 0;
  END IF;
END $$

-- Adds a line to a loyalty card's details; `date` as dd/MM/yyyy or yyyy-MM-dd; status 1 for an unknown card
DROP PROCEDURE IF EXISTS AddFidelDetail $$
CREATE PROCEDURE AddFidelDetail(idCarteFid INT, `date` VARCHAR(10), idArt BIGINT, description VARCHAR(100), idMag INT,
  qte INT, pVente DECIMAL(19,2), pVenDu DECIMAL(19,2), utilise BOOLEAN, idVendeur INT, isRemiseBon BOOLEAN,
  OUT RETURN_VALUE INT)
BEGIN
  IF NOT EXISTS (SELECT 1 FROM CarteFidel c WHERE c.id = idCarteFid) THEN
    SET RETURN_VALUE = 1;
  ELSE
    INSERT INTO CarteFidelDetail (idCarteFid, `date`, idArt, description, idMag, qte, pVente, pVenDu, utilise, idVendeur, isRemiseBon)
      VALUES (idCarteFid, IF(`date` LIKE '%/%', STR_TO_DATE(`date`, '%d/%m/%Y'), CAST(`date` AS DATE)), idArt, description,
              idMag, qte, pVente, pVenDu, utilise, idVendeur, isRemiseBon);
    SET RETURN_VALUE = 0;
  END IF;
END $$

DELIMITER ;

-- Rows of the inventory logs (frmInventDetail, filtered on id)
CREATE OR REPLACE VIEW RechInventLogDetail AS
  SELECT l.id, m.raison_Sociale, l.dateOp, l.description, d.idArt, d.ecart
  FROM InventLog l JOIN FournMag m ON m.id = l.idMag JOIN InventLogDetail d ON d.idLog = l.id;
