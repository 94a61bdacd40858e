-- Demo data of the Detail database: 3 stores, tills from 2026-11-02 to 2026-11-06.
-- Users: password 'demo' (access wr), password 'referent' (access A_REFERENT).

INSERT INTO FournMag (id, raison_Sociale) VALUES
  (1, 'Magasin Centre'), (2, 'Magasin Gare'), (3, 'Magasin Port');

INSERT INTO Vendeur (id, nom, prenom, ville, actif, idMag) VALUES
  (1, 'Martin', 'Julie', 'Lyon', 1, 1), (2, 'Durand', 'Paul', 'Lyon', 1, 1),
  (3, 'Petit', 'Sophie', 'Lyon', 1, 2), (4, 'Moreau', 'Luc', 'Sète', 1, 3);

INSERT INTO Pointeuse (idVendeur, dateHeure) VALUES
  (1, '2026-11-02 09:00'), (1, '2026-11-02 18:00'), (3, '2026-11-02 09:05'), (4, '2026-11-04 09:00');

INSERT INTO Utilisateur (nom, password, access) VALUES
  ('Vendeur', SHA2('demo', 256), 1), ('Référent', SHA2('referent', 256), 2);

INSERT INTO SousCategorie (id, libelle) VALUES (1, 'Hauts'), (2, 'Bas'), (3, 'Accessoires');

INSERT INTO Model (id, description, idSousCat) VALUES
  (1, 'Pull col V', 1), (2, 'Jean droit', 2), (3, 'Chemise lin', 1), (4, 'Écharpe laine', 3);

INSERT INTO Mod_Crit (idMod, idCrit) VALUES (1, 1), (2, 1);

INSERT INTO Article (id, idMod, idCoul, idTail, dernierPA, pVente, codeB_EAN, visible) VALUES
  (100001, 1, 1, 2, 18.50, 49.90, '3760000000011', 1),
  (100002, 1, 2, 3, 18.50, 49.90, '3760000000028', 1),
  (100003, 2, 1, 4, 25.00, 69.00, '3760000000035', 1),
  (100004, 3, 3, 2, 14.20, 39.50, '3760000000042', 1),
  (100005, 4, 4, 0, 6.80, 19.90, '3760000000059', 1);

INSERT INTO Stock (idArt, idMag, qtt) VALUES
  (100001, 1, 12), (100002, 1, 8), (100003, 1, 5), (100004, 1, 7), (100005, 1, 20),
  (100001, 2, 4), (100002, 2, 6), (100003, 2, 3), (100004, 2, 9), (100005, 2, 11),
  (100004, 3, 2), (100005, 3, 15);

-- Tills: 9 and 12 open; 1-5 stats validated; 3, 7, 8 hold a "divers" line.
INSERT INTO Caisse (id, idMag, dateCaisse, closed, hasStats) VALUES
  (1, 1, '2026-11-02', 1, 1), (2, 2, '2026-11-02', 1, 1),
  (3, 1, '2026-11-03', 1, 1), (4, 2, '2026-11-03', 1, 1),
  (5, 1, '2026-11-04', 1, 1), (6, 2, '2026-11-04', 1, 0), (11, 3, '2026-11-04', 1, 0),
  (7, 1, '2026-11-05', 1, 0), (8, 2, '2026-11-05', 1, 0), (12, 3, '2026-11-05', 0, 0),
  (9, 1, '2026-11-06', 0, 0), (10, 2, '2026-11-06', 1, 0);

-- Post 2 (store 2, not assigned) declares its closures blind.
INSERT INTO Poste (id, nom, idMag, assigned, options) VALUES
  (1, 'Caisse Centre', 1, 1, 0), (2, 'Caisse Gare', 2, 0, 1),
  (3, 'Poste bureau', 0, 0, 0), (4, 'Caisse Port', 3, 0, 0);

-- Tickets 7, 14 and 16 are cancelled sales.
INSERT INTO Ticket (id, idCaisse, idVendeur, dateTicket, montant, annule) VALUES
  (1, 1, 1, '2026-11-02 10:15', 49.90, 0), (2, 1, 2, '2026-11-02 15:40', 88.90, 0),
  (3, 2, 3, '2026-11-02 11:05', 79.00, 0), (4, 2, 3, '2026-11-02 16:20', 19.90, 0),
  (5, 3, 1, '2026-11-03 10:30', 49.90, 0), (6, 3, 2, '2026-11-03 14:10', 15.00, 0),
  (7, 3, 1, '2026-11-03 17:45', 69.00, 1), (8, 4, 3, '2026-11-03 12:00', 89.40, 0),
  (9, 5, 2, '2026-11-04 11:20', 138.00, 0), (10, 6, 3, '2026-11-04 10:00', 39.80, 0),
  (11, 6, 3, '2026-11-04 15:30', 49.90, 0), (12, 7, 1, '2026-11-05 09:50', 47.50, 0),
  (13, 8, 3, '2026-11-05 13:15', 12.00, 0), (14, 8, 3, '2026-11-05 16:05', 49.90, 1),
  (15, 9, 2, '2026-11-06 10:40', 19.90, 0), (16, 9, 1, '2026-11-06 11:30', 49.90, 1),
  (17, 10, 3, '2026-11-06 14:00', 69.00, 0), (18, 11, 4, '2026-11-04 10:10', 39.50, 0),
  (19, 12, 4, '2026-11-05 11:00', 59.70, 0);

INSERT INTO TicketLigne (idTicket, idArt, libelle, qte, pVente) VALUES
  (1, 100001, NULL, 1, 49.90), (2, 100003, NULL, 1, 69.00), (2, 100005, NULL, 1, 19.90),
  (3, 100004, NULL, 2, 39.50), (4, 100005, NULL, 1, 19.90), (5, 100002, NULL, 1, 49.90),
  (6, NULL, 'Divers', 1, 15.00), (7, 100003, NULL, 1, 69.00),
  (8, 100001, NULL, 1, 49.90), (8, 100004, NULL, 1, 39.50), (9, 100003, NULL, 2, 69.00),
  (10, 100005, NULL, 2, 19.90), (11, 100002, NULL, 1, 49.90),
  (12, 100004, NULL, 1, 39.50), (12, NULL, 'Retouche ourlet', 1, 8.00),
  (13, NULL, 'Divers', 1, 12.00), (14, 100001, NULL, 1, 49.90), (15, 100005, NULL, 1, 19.90),
  (16, 100002, NULL, 1, 49.90), (17, 100003, NULL, 1, 69.00), (18, 100004, NULL, 1, 39.50),
  (19, 100005, NULL, 3, 19.90);

INSERT INTO TypeRemise (id, libelle) VALUES (1, 'Remise fidélité'), (2, 'Soldes');

INSERT INTO TicketReglement (idTicket, typeRegl, montant) VALUES
  (1, 'CB', 49.90), (2, 'Espèces', 88.90), (3, 'CB', 79.00), (4, 'Espèces', 19.90),
  (5, 'CB', 49.90), (6, 'Espèces', 15.00), (8, 'CB', 50.00), (8, 'Espèces', 39.40),
  (9, 'Chèque', 138.00), (10, 'Espèces', 39.80), (11, 'CB', 49.90), (12, 'CB', 47.50),
  (13, 'Espèces', 12.00), (15, 'Espèces', 19.90), (17, 'CB', 69.00), (18, 'CB', 39.50),
  (19, 'Espèces', 59.70);

-- Closure declarations of the closed tills match their payments, except till 6 (10.00 of cash missing).
INSERT INTO CaisseCloture (idCaisse, typeRegl, montant)
  SELECT t.idCaisse, r.typeRegl, SUM(r.montant)
  FROM Caisse c JOIN Ticket t ON t.idCaisse = c.id JOIN TicketReglement r ON r.idTicket = t.id
  WHERE c.closed AND NOT t.annule
  GROUP BY t.idCaisse, r.typeRegl ORDER BY t.idCaisse, r.typeRegl;
UPDATE CaisseCloture SET montant = montant - 10 WHERE idCaisse = 6 AND typeRegl = 'Espèces';

INSERT INTO Objectif (idMag, mois, montant) VALUES (1, '2026-11-01', 12000), (2, '2026-11-01', 9000);
INSERT INTO AvAc (idMag, montant) VALUES (1, 25.00);
INSERT INTO BonMairie (idMag, montant) VALUES (2, 30.00);
INSERT INTO FactureAvoir (idMag, montant) VALUES (1, 15.00);
INSERT INTO LigneLivrLibre (idMag, description) VALUES (1, 'Cintres x50');
INSERT INTO LivraisonRetour (idMag, dateOp) VALUES (2, '2026-11-04');

INSERT INTO InventLog (id, idMag, dateOp, description) VALUES
  (1, 1, '2026-11-05 19:30', 'Inventaire tournant pulls et jeans'),
  (2, 2, '2026-11-06 18:00', 'Inventaire accessoires');
INSERT INTO InventLogDetail (idLog, idArt, ecart) VALUES
  (1, 100001, -2), (1, 100002, 1), (1, 100003, -1), (1, 100005, 3), (2, 100005, -1);

INSERT INTO CarteFidel (id, nom, idMag) VALUES (1, 'Bernard Claire', 1), (2, 'Roux Marc', 2);
INSERT INTO CarteFidelDetail (idCarteFid, `date`, idArt, description, idMag, qte, pVente, pVenDu, utilise, idVendeur, isRemiseBon) VALUES
  (1, '2026-11-03', 100002, 'Pull col V', 1, 1, 49.90, 49.90, 0, 1, 0);

INSERT INTO SMSModele (id, texte) VALUES (1, 'Ventes privées ce week-end dans votre magasin');
INSERT INTO SMSBatch (id, idModele, dateEnvoi) VALUES (1, 1, '2026-11-01 10:00');
INSERT INTO SMSBatchFidel (idBatch, idCarteFid) VALUES (1, 1), (1, 2);
