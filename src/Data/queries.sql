-- The saved queries. ID 0 of the *WithAllItems queries stands for "all" / "none".
-- Flags computed here are -1 for True and 0 for False, as Access gives them.

CREATE VIEW reqAreasWithAllItems AS
  SELECT fAreaID, fLabel, fGardenID FROM tblAreas
  UNION SELECT 0, '(Toutes les zones)', 0;

CREATE VIEW reqBedsWithAllItems AS
  SELECT fBedID, fLabel, fAreaID FROM tblBeds
  UNION SELECT 0, '(Toutes les planches)', 0;

CREATE VIEW reqCultivationsWithAllItems AS
  SELECT tblCultivations.fCultivationID, tblPlants.fLabel_fr, tblCultivations.fBedID, tblCultivations.fSeasonID
  FROM tblCultivations INNER JOIN tblPlants ON tblCultivations.fPlantID = tblPlants.fPlantID
  UNION SELECT 0, '(Aucune culture)', 0, 0;

CREATE VIEW reqSuppliersWithAllItems AS
  SELECT fSupplierID, fLabel FROM tblSuppliers
  UNION SELECT 0, '(Tous les fournisseurs)';

-- First fortnight the crop stands in the bed: sown in place or planted
CREATE VIEW reqFirstOutside AS
  SELECT fTimelineID, MIN(fFortnightNumber) AS fMinFortnightNumber FROM tblTimelinesPeriods
  WHERE fSowingOutside = 1 OR fPlanting = 1 GROUP BY fTimelineID;

CREATE VIEW reqHarvestByCultivationID AS
  SELECT fCultivationID, SUM(fWeight) AS fTotalWeight FROM tblTasks WHERE fTaskTypeID = 1 GROUP BY fCultivationID;

-- Per season, bed and variety what the cultivations need; then the species planned on a bed
-- that no cultivation there grows yet (supplier -2: no variety chosen)
CREATE VIEW reqRptShoppingList AS
  SELECT tblCultivations.fSeasonID, tblCultivations.fBedID, tblBeds.fAreaID, tblPlants.fPlantID, tblPlants.fPlantTypeID,
    tblPlants.fLabel_fr AS fPlantLabel, tblPlants.fSupplierID, tblSuppliers.fLabel AS fSupplierLabel, tblSuppliers.fWebSite,
    tblPlants.fInStock, tblPlants.fInStock AS fInStock1, tblBeds.fLabel AS fBedLabel, tblAreas.fLabel AS fAreaLabel,
    SUM(tblCultivations.fQuantity) AS fTotalQuantity, SUM(tblCultivations.fBackup) AS fTotalBackup
  FROM tblCultivations INNER JOIN tblPlants ON tblCultivations.fPlantID = tblPlants.fPlantID
    INNER JOIN tblBeds ON tblCultivations.fBedID = tblBeds.fBedID
    INNER JOIN tblAreas ON tblBeds.fAreaID = tblAreas.fAreaID
    LEFT JOIN tblSuppliers ON tblPlants.fSupplierID = tblSuppliers.fSupplierID
  GROUP BY tblCultivations.fSeasonID, tblCultivations.fBedID, tblPlants.fPlantID
  UNION ALL
  SELECT planned.fSeasonID, planned.fBedID, tblBeds.fAreaID, 0, planned.fPlantTypeID,
    tblPlantsTypes.fLabel_fr, -2, NULL, NULL, 0, 0, tblBeds.fLabel, tblAreas.fLabel, NULL, NULL
  FROM (SELECT tblSeasonsBeds.fSeasonID, tblSeasonsBeds.fBedID, tblBedsPlantsTypes.fPlantTypeID
        FROM tblSeasonsBeds INNER JOIN tblBedsPlantsTypes ON tblSeasonsBeds.fSeasonID = tblBedsPlantsTypes.fSeasonID AND tblSeasonsBeds.fBedID = tblBedsPlantsTypes.fBedID
        WHERE tblSeasonsBeds.fPlannedOption = 1
        UNION
        SELECT tblSeasonsBeds.fSeasonID, tblSeasonsBeds.fBedID, tblGroupsPlantsTypes.fPlantTypeID
        FROM tblSeasonsBeds INNER JOIN tblGroupsPlantsTypes ON tblSeasonsBeds.fPlannedGroupID = tblGroupsPlantsTypes.fGroupID
        WHERE tblSeasonsBeds.fPlannedOption = 2) AS planned
    INNER JOIN tblPlantsTypes ON planned.fPlantTypeID = tblPlantsTypes.fPlantTypeID
    INNER JOIN tblBeds ON planned.fBedID = tblBeds.fBedID
    INNER JOIN tblAreas ON tblBeds.fAreaID = tblAreas.fAreaID
  WHERE NOT EXISTS (SELECT 1 FROM tblCultivations INNER JOIN tblPlants ON tblCultivations.fPlantID = tblPlants.fPlantID
                    WHERE tblCultivations.fSeasonID = planned.fSeasonID AND tblCultivations.fBedID = planned.fBedID AND tblPlants.fPlantTypeID = planned.fPlantTypeID);

-- To-do list of a season: each step of a cultivation's calendar (indoor sowing, outdoor sowing,
-- planting, harvest) over its fortnights, then the tasks still to schedule, at their fortnight or
-- at the fortnight of their date (a scheduled task sent back to the list)
INSERT INTO tblSavedQueries VALUES ('reqPlanningMerged', '
  SELECT ''#CULTIVATION'' AS fTaskLabel, c.fCultivationID AS fID, MIN(p.fFortnightNumber) AS fMinFN, MAX(p.fFortnightNumber) AS fMaxFN,
    c.fCultivationStatusID AS fStatusID, '''' AS fNote, b.fAreaID, a.fLabel AS fAreaLabel, c.fBedID, b.fLabel AS fBedLabel, pl.fLabel_fr AS fPlantLabel,
    -1 AS fSowingInside, 0 AS fSowingOutside, 0 AS fPlanting, 0 AS fHarvest
  FROM tblCultivations AS c INNER JOIN tblTimelinesPeriods AS p ON c.fTimelineID = p.fTimelineID INNER JOIN tblPlants AS pl ON c.fPlantID = pl.fPlantID
    INNER JOIN tblBeds AS b ON c.fBedID = b.fBedID INNER JOIN tblAreas AS a ON b.fAreaID = a.fAreaID
  WHERE c.fSeasonID = @pSeasonID AND p.fSowingInside = 1 GROUP BY c.fCultivationID
  UNION ALL
  SELECT ''#CULTIVATION'', c.fCultivationID, MIN(p.fFortnightNumber), MAX(p.fFortnightNumber), c.fCultivationStatusID, '''', b.fAreaID, a.fLabel, c.fBedID, b.fLabel, pl.fLabel_fr, 0, -1, 0, 0
  FROM tblCultivations AS c INNER JOIN tblTimelinesPeriods AS p ON c.fTimelineID = p.fTimelineID INNER JOIN tblPlants AS pl ON c.fPlantID = pl.fPlantID
    INNER JOIN tblBeds AS b ON c.fBedID = b.fBedID INNER JOIN tblAreas AS a ON b.fAreaID = a.fAreaID
  WHERE c.fSeasonID = @pSeasonID AND p.fSowingOutside = 1 GROUP BY c.fCultivationID
  UNION ALL
  SELECT ''#CULTIVATION'', c.fCultivationID, MIN(p.fFortnightNumber), MAX(p.fFortnightNumber), c.fCultivationStatusID, '''', b.fAreaID, a.fLabel, c.fBedID, b.fLabel, pl.fLabel_fr, 0, 0, -1, 0
  FROM tblCultivations AS c INNER JOIN tblTimelinesPeriods AS p ON c.fTimelineID = p.fTimelineID INNER JOIN tblPlants AS pl ON c.fPlantID = pl.fPlantID
    INNER JOIN tblBeds AS b ON c.fBedID = b.fBedID INNER JOIN tblAreas AS a ON b.fAreaID = a.fAreaID
  WHERE c.fSeasonID = @pSeasonID AND p.fPlanting = 1 GROUP BY c.fCultivationID
  UNION ALL
  SELECT ''#CULTIVATION'', c.fCultivationID, MIN(p.fFortnightNumber), MAX(p.fFortnightNumber), c.fCultivationStatusID, '''', b.fAreaID, a.fLabel, c.fBedID, b.fLabel, pl.fLabel_fr, 0, 0, 0, -1
  FROM tblCultivations AS c INNER JOIN tblTimelinesPeriods AS p ON c.fTimelineID = p.fTimelineID INNER JOIN tblPlants AS pl ON c.fPlantID = pl.fPlantID
    INNER JOIN tblBeds AS b ON c.fBedID = b.fBedID INNER JOIN tblAreas AS a ON b.fAreaID = a.fAreaID
  WHERE c.fSeasonID = @pSeasonID AND p.fHarvest = 1 GROUP BY c.fCultivationID
  UNION ALL
  SELECT tt.fLabel_fr, t.fTaskID, IFNULL(t.fFortnightNumber, fDateFN), IFNULL(t.fFortnightNumber, fDateFN), t.fStatus, IFNULL(t.fNote, ''''), t.fAreaID, a.fLabel, t.fBedID, b.fLabel, pl.fLabel_fr, 0, 0, 0, 0
  FROM (SELECT *, Month(fDate) * 2 - 1 + (Day(fDate) > 15) AS fDateFN FROM tblTasks) AS t INNER JOIN tblTasksTypes AS tt ON t.fTaskTypeID = tt.fTaskTypeID LEFT JOIN tblAreas AS a ON t.fAreaID = a.fAreaID
    LEFT JOIN tblBeds AS b ON t.fBedID = b.fBedID LEFT JOIN tblCultivations AS c ON t.fCultivationID = c.fCultivationID LEFT JOIN tblPlants AS pl ON c.fPlantID = pl.fPlantID
  WHERE t.fSeasonID = @pSeasonID AND t.fStatus = 0 AND IFNULL(t.fFortnightNumber, fDateFN) IS NOT NULL');

-- What is scheduled in a season, by date: sowings, plantings and tasks
INSERT INTO tblSavedQueries VALUES ('reqScheduleMerged', '
  SELECT c.fSowingDate AS fDate, ''#SOWING'' AS fTaskLabel, tl.fSeedingProcessID, c.fCultivationID AS fID, '''' AS fNote,
    b.fAreaID, a.fLabel AS fAreaLabel, c.fBedID, b.fLabel AS fBedLabel, pl.fLabel_fr AS fPlantLabel
  FROM tblCultivations AS c INNER JOIN tblTimelines AS tl ON c.fTimelineID = tl.fTimelineID INNER JOIN tblPlants AS pl ON c.fPlantID = pl.fPlantID
    INNER JOIN tblBeds AS b ON c.fBedID = b.fBedID INNER JOIN tblAreas AS a ON b.fAreaID = a.fAreaID
  WHERE c.fSeasonID = @pSeasonID AND c.fSowingDate IS NOT NULL AND c.fCultivationStatusID >= 2
  UNION ALL
  SELECT c.fPlantingDate, ''#PLANTING'', tl.fSeedingProcessID, c.fCultivationID, '''', b.fAreaID, a.fLabel, c.fBedID, b.fLabel, pl.fLabel_fr
  FROM tblCultivations AS c INNER JOIN tblTimelines AS tl ON c.fTimelineID = tl.fTimelineID INNER JOIN tblPlants AS pl ON c.fPlantID = pl.fPlantID
    INNER JOIN tblBeds AS b ON c.fBedID = b.fBedID INNER JOIN tblAreas AS a ON b.fAreaID = a.fAreaID
  WHERE c.fSeasonID = @pSeasonID AND c.fPlantingDate IS NOT NULL AND c.fCultivationStatusID >= 3
  UNION ALL
  SELECT t.fDate, tt.fLabel_fr, 0, t.fTaskID, IFNULL(t.fNote, ''''), t.fAreaID, a.fLabel, t.fBedID, b.fLabel, pl.fLabel_fr
  FROM tblTasks AS t INNER JOIN tblTasksTypes AS tt ON t.fTaskTypeID = tt.fTaskTypeID LEFT JOIN tblAreas AS a ON t.fAreaID = a.fAreaID
    LEFT JOIN tblBeds AS b ON t.fBedID = b.fBedID LEFT JOIN tblCultivations AS c ON t.fCultivationID = c.fCultivationID LEFT JOIN tblPlants AS pl ON c.fPlantID = pl.fPlantID
  WHERE t.fSeasonID = @pSeasonID AND t.fStatus = 1
  ORDER BY fDate');

-- What is scheduled in a garden, by date: its sowings and plantings, then its tasks and those of no area
INSERT INTO tblSavedQueries VALUES ('reqRptTasks', '
  SELECT c.fSowingDate AS fDate, ''#SOWING'' AS fTaskLabel, tl.fSeedingProcessID, c.fCultivationID AS fID, '''' AS fNote, 1 AS fStatus, c.fSeasonID,
    b.fAreaID, a.fLabel AS fAreaLabel, c.fBedID, b.fLabel AS fBedLabel, pl.fLabel_fr AS fPlantLabel
  FROM tblCultivations AS c INNER JOIN tblTimelines AS tl ON c.fTimelineID = tl.fTimelineID INNER JOIN tblPlants AS pl ON c.fPlantID = pl.fPlantID
    INNER JOIN tblBeds AS b ON c.fBedID = b.fBedID INNER JOIN tblAreas AS a ON b.fAreaID = a.fAreaID
  WHERE a.fGardenID = @pCultivationsGardenID AND c.fSowingDate IS NOT NULL AND c.fCultivationStatusID >= 2
  UNION ALL
  SELECT c.fPlantingDate, ''#PLANTING'', tl.fSeedingProcessID, c.fCultivationID, '''', 1, c.fSeasonID, b.fAreaID, a.fLabel, c.fBedID, b.fLabel, pl.fLabel_fr
  FROM tblCultivations AS c INNER JOIN tblTimelines AS tl ON c.fTimelineID = tl.fTimelineID INNER JOIN tblPlants AS pl ON c.fPlantID = pl.fPlantID
    INNER JOIN tblBeds AS b ON c.fBedID = b.fBedID INNER JOIN tblAreas AS a ON b.fAreaID = a.fAreaID
  WHERE a.fGardenID = @pCultivationsGardenID AND c.fPlantingDate IS NOT NULL AND c.fCultivationStatusID >= 3
  UNION ALL
  SELECT t.fDate, tt.fLabel_fr, 0, t.fTaskID, IFNULL(t.fNote, ''''), t.fStatus, t.fSeasonID, t.fAreaID, a.fLabel, t.fBedID, b.fLabel, pl.fLabel_fr
  FROM tblTasks AS t INNER JOIN tblTasksTypes AS tt ON t.fTaskTypeID = tt.fTaskTypeID LEFT JOIN tblAreas AS a ON t.fAreaID = a.fAreaID
    LEFT JOIN tblBeds AS b ON t.fBedID = b.fBedID LEFT JOIN tblCultivations AS c ON t.fCultivationID = c.fCultivationID LEFT JOIN tblPlants AS pl ON c.fPlantID = pl.fPlantID
  WHERE (a.fGardenID = @pTasksGardenID OR t.fAreaID = 0) AND t.fStatus = 1
  ORDER BY fDate');
