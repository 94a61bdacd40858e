-- Procedures of slCaisse: till dialog (frmCaisseEdit), closure check, statistics validation, accounting export.

DELIMITER $$

-- The store's till of one day: 1) idCaisse, raison_Sociale, closed (idCaisse NULL when no till that day);
-- 2) its tickets by time: dateTicket, vendeur, montant, annule.
DROP PROCEDURE IF EXISTS GetCaisseEdit$$
CREATE PROCEDURE GetCaisseEdit(IN idMag INT, IN dateCaisse DATETIME)
BEGIN
  SELECT c.id AS idCaisse, m.raison_Sociale, COALESCE(c.closed, 0) AS closed
    FROM FournMag m LEFT JOIN Caisse c ON c.idMag = m.id AND DATE(c.dateCaisse) = DATE(dateCaisse)
    WHERE m.id = idMag;
  SELECT t.dateTicket, TRIM(CONCAT(COALESCE(v.prenom, ''), ' ', COALESCE(v.nom, ''))) AS vendeur, t.montant, t.annule
    FROM Caisse c JOIN Ticket t ON t.idCaisse = c.id LEFT JOIN Vendeur v ON v.id = t.idVendeur
    WHERE c.idMag = idMag AND DATE(c.dateCaisse) = DATE(dateCaisse)
    ORDER BY t.dateTicket, t.id;
END$$

-- Payment types whose declared closure amount differs from the payments of the till's tickets:
-- typeRegl, declaration, encaisse. No row when the closure matches.
DROP PROCEDURE IF EXISTS GetClotureErrors$$
CREATE PROCEDURE GetClotureErrors(IN idCaisse INT)
BEGIN
  SELECT typeRegl, SUM(declaration) AS declaration, SUM(encaisse) AS encaisse
    FROM (SELECT cc.typeRegl, cc.montant AS declaration, 0 AS encaisse FROM CaisseCloture cc WHERE cc.idCaisse = idCaisse
          UNION ALL
          SELECT r.typeRegl, 0, r.montant FROM Ticket t JOIN TicketReglement r ON r.idTicket = t.id
            WHERE t.idCaisse = idCaisse AND NOT t.annule) x
    GROUP BY typeRegl
    HAVING SUM(declaration) <> SUM(encaisse)
    ORDER BY typeRegl;
END$$

-- Marks the statistics of a closed till as validated. Status 0 done, 1 no such closed till.
DROP PROCEDURE IF EXISTS ValidStatsCaisse$$
CREATE PROCEDURE ValidStatsCaisse(IN idCaisse INT, OUT RETURN_VALUE INT)
BEGIN
  IF EXISTS (SELECT 1 FROM Caisse c WHERE c.id = idCaisse AND c.closed) THEN
    UPDATE Caisse c SET c.hasStats = 1 WHERE c.id = idCaisse;
    SET RETURN_VALUE = 0;
  ELSE
    SET RETURN_VALUE = 1;
  END IF;
END$$

-- Accounting entries of a till: one debit per payment type (payments of its non-cancelled tickets),
-- one credit of the sales: dateCaisse, raison_Sociale, compte, libelle, debit, credit.
DROP PROCEDURE IF EXISTS GetExportComptable$$
CREATE PROCEDURE GetExportComptable(IN idCaisse INT)
BEGIN
  SELECT c.dateCaisse, m.raison_Sociale,
         CASE r.typeRegl WHEN 'Espèces' THEN '530000' WHEN 'CB' THEN '511200' WHEN 'Chèque' THEN '511100' ELSE '471000' END AS compte,
         r.typeRegl AS libelle, SUM(r.montant) AS debit, 0.00 AS credit
    FROM Caisse c JOIN FournMag m ON m.id = c.idMag JOIN Ticket t ON t.idCaisse = c.id AND NOT t.annule
         JOIN TicketReglement r ON r.idTicket = t.id
    WHERE c.id = idCaisse
    GROUP BY c.dateCaisse, m.raison_Sociale, r.typeRegl
  UNION ALL
  SELECT c.dateCaisse, m.raison_Sociale, '707000', 'Ventes', 0.00, SUM(r.montant)
    FROM Caisse c JOIN FournMag m ON m.id = c.idMag JOIN Ticket t ON t.idCaisse = c.id AND NOT t.annule
         JOIN TicketReglement r ON r.idTicket = t.id
    WHERE c.id = idCaisse
    GROUP BY c.dateCaisse, m.raison_Sociale;
END$$

DELIMITER ;
