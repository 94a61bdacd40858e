-- Procedures of slCommun: the session's period and store selection (uId = CONNECTION_ID()), the stores of
-- the store selector, an article's description.

DELIMITER $$

-- Period of the session's searches (first and last day, both included)
DROP PROCEDURE IF EXISTS SetFilterPeriode $$
CREATE PROCEDURE SetFilterPeriode(dateDeb DATETIME, dateFin DATETIME)
BEGIN
  REPLACE INTO FilterPeriode (uId, dateDeb, dateFin) VALUES (CONNECTION_ID(), dateDeb, dateFin);
END $$

-- Stores of the session's searches: ids is a comma-separated list of FournMag ids, replacing the former ones
DROP PROCEDURE IF EXISTS SetFilterMag $$
CREATE PROCEDURE SetFilterMag(ids VARCHAR(2000))
BEGIN
  DELETE FROM FilterMag WHERE uId = CONNECTION_ID();
  INSERT INTO FilterMag (id, uId) SELECT m.id, CONNECTION_ID() FROM FournMag m WHERE FIND_IN_SET(m.id, ids);
END $$

-- Stores offered by the store selector
DROP PROCEDURE IF EXISTS GetMagList $$
CREATE PROCEDURE GetMagList()
BEGIN
  SELECT id, raison_Sociale FROM FournMag ORDER BY raison_Sociale;
END $$

-- Description of an article (its model's)
DROP PROCEDURE IF EXISTS GetArtInfo $$
CREATE PROCEDURE GetArtInfo(idArt BIGINT)
BEGIN
  SELECT md.description FROM Article a JOIN Model md ON md.id = a.idMod WHERE a.id = idArt;
END $$

DELIMITER ;
