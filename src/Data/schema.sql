-- Schema of the garden database (SQLite, read through the OleDb stand-in in stubs/).
-- INT gives Int32, BOOLEAN Boolean (0/1), DATETIME DateTime (ISO text), DOUBLE Double.
-- INT PRIMARY KEY: the program computes the next ID; INTEGER PRIMARY KEY AUTOINCREMENT: numbered by the
-- engine, which never gives a number twice (as Access's AutoNumber).
-- Text compares and sorts without regard to case (NOCASE, as Access does).

CREATE TABLE tblSettings (fKeyName TEXT COLLATE NOCASE, fKeyNumericValue INT, fKeyStringValue TEXT COLLATE NOCASE);

CREATE TABLE tblGardens (fGardenID INT PRIMARY KEY, fLabel TEXT COLLATE NOCASE, fArchived BOOLEAN NOT NULL DEFAULT 0, fArchivedDate DATETIME);
CREATE TABLE tblAreas (fAreaID INT PRIMARY KEY, fGardenID INT, fAreaTypeID INT, fLabel TEXT COLLATE NOCASE, fLength INT, fWidth INT, fX INT NOT NULL DEFAULT 0, fY INT NOT NULL DEFAULT 0);
CREATE TABLE tblBeds (fBedID INTEGER PRIMARY KEY AUTOINCREMENT, fAreaID INT, fLabel TEXT COLLATE NOCASE NOT NULL DEFAULT '', fBedTypeID INT, fLength INT, fWidth INT, fX INT, fY INT);
CREATE TABLE tblSeasons (fSeasonID INTEGER PRIMARY KEY AUTOINCREMENT, fYear INT, fLabel TEXT COLLATE NOCASE);
CREATE TABLE tblSeasonsBeds (fSeasonID INT, fBedID INT, fCultivationLayoutID INT, fPlannedOption INT NOT NULL DEFAULT 0, fPlannedGroupID INT NOT NULL DEFAULT 0, fNote TEXT COLLATE NOCASE, fRowsCount INT, fColumnsCount INT, PRIMARY KEY (fSeasonID, fBedID));
CREATE TABLE tblBedsPlantsTypes (fBedID INT, fSeasonID INT, fPlantTypeID INT);
CREATE TABLE tblCultivations (fCultivationID INTEGER PRIMARY KEY AUTOINCREMENT, fSeasonID INT, fBedID INT, fPlantID INT, fTimelineID INT, fLocationNumber INT NOT NULL DEFAULT 1, fRowsCount INT NOT NULL DEFAULT 0, fQuantity INT, fBackup INT, fSpaceBetweenRows INT, fSpaceBetweenPlants INT, fCultivationStatusID INT, fSowingLayoutID INT, fSowingDate DATETIME, fPlantingDate DATETIME);

CREATE TABLE tblPlants (fPlantID INT PRIMARY KEY, fPlantTypeID INT, fSupplierID INT, fUnitID INT NOT NULL DEFAULT 1, fInStock BOOLEAN NOT NULL DEFAULT 0, fArchived BOOLEAN NOT NULL DEFAULT 0, fSpaceBetweenRows INT, fSpaceBetweenPlants INT, fLabel_fr TEXT COLLATE NOCASE, fConversionToWeight DOUBLE NOT NULL DEFAULT 1);
CREATE TABLE tblPlantsTypes (fPlantTypeID INT PRIMARY KEY, fLabel_fr TEXT COLLATE NOCASE, fSpaceBetweenRows INT, fSpaceBetweenPlants INT, fPlantClassID INT NOT NULL DEFAULT 1, fRecurrenceID INT NOT NULL DEFAULT 1);
CREATE TABLE tblPlantsClasses (fPlantClassID INT PRIMARY KEY, fLabel_fr TEXT COLLATE NOCASE, fLocked BOOLEAN NOT NULL DEFAULT 0);
CREATE TABLE tblSuppliers (fSupplierID INT PRIMARY KEY, fLabel TEXT COLLATE NOCASE, fWebSite TEXT, fLocked BOOLEAN NOT NULL DEFAULT 0);
CREATE TABLE tblUnits (fUnitID INT PRIMARY KEY, fLabel_fr TEXT COLLATE NOCASE, fLocked BOOLEAN NOT NULL DEFAULT 0);
CREATE TABLE tblClimates (fClimateID INT PRIMARY KEY, fLabel_fr TEXT COLLATE NOCASE, fLocked BOOLEAN NOT NULL DEFAULT 0);
CREATE TABLE tblLists (fListID INT PRIMARY KEY, fLabel TEXT COLLATE NOCASE, fLocked BOOLEAN NOT NULL DEFAULT 0);
CREATE TABLE tblListsPlants (fListPlantID INTEGER PRIMARY KEY AUTOINCREMENT, fListID INT, fPlantID INT, fTimelineID INT);

CREATE TABLE tblTimelines (fTimelineID INT PRIMARY KEY, fPlantID INT NOT NULL DEFAULT 0, fPlantTypeID INT NOT NULL DEFAULT 0, fTemplate BOOLEAN NOT NULL DEFAULT 1, fClimateID INT, fAreaTypeID INT, fSeedingProcessID INT);
CREATE TABLE tblTimelinesPeriods (fTimelinePeriodID INTEGER PRIMARY KEY AUTOINCREMENT, fTimelineID INT, fFortnightNumber INT, fSowingInside BOOLEAN NOT NULL DEFAULT 0, fSowingOutside BOOLEAN NOT NULL DEFAULT 0, fPlanting BOOLEAN NOT NULL DEFAULT 0, fHarvest BOOLEAN NOT NULL DEFAULT 0);
CREATE TABLE tblAssociations (fAssociationID INTEGER PRIMARY KEY AUTOINCREMENT, fPlantTypeID_1 INT, fPlantTypeID_2 INT, fValue INT);
CREATE TABLE tblGroups (fGroupID INTEGER PRIMARY KEY AUTOINCREMENT, fLabel TEXT COLLATE NOCASE);
CREATE TABLE tblGroupsPlantsTypes (fGroupPlantTypeID INTEGER PRIMARY KEY AUTOINCREMENT, fGroupID INT, fPlantTypeID INT);

CREATE TABLE tblTasks (fTaskID INTEGER PRIMARY KEY AUTOINCREMENT, fTaskTypeID INT, fSeasonID INT, fAreaID INT NOT NULL DEFAULT 0, fBedID INT NOT NULL DEFAULT 0, fCultivationID INT NOT NULL DEFAULT 0, fNote TEXT COLLATE NOCASE, fHarvestQuantity DOUBLE, fWeight DOUBLE, fUnitID INT, fDate DATETIME, fStatus INT NOT NULL DEFAULT 0, fFortnightNumber INT);
CREATE TABLE tblTasksTypes (fTaskTypeID INTEGER PRIMARY KEY AUTOINCREMENT, fLabel_fr TEXT COLLATE NOCASE, fLocked BOOLEAN NOT NULL DEFAULT 0);

CREATE TABLE tblSeedingProcesses (fSeedingProcessID INT PRIMARY KEY, fLabel_fr TEXT COLLATE NOCASE, fSeedingCode TEXT);
CREATE TABLE tblRecurrences (fRecurrenceID INT PRIMARY KEY, fLabel_fr TEXT COLLATE NOCASE);
CREATE TABLE tblAreasTypes (fAreaTypeID INT PRIMARY KEY, fLabel_fr TEXT COLLATE NOCASE);
CREATE TABLE tblBedsTypes (fBedTypeID INT PRIMARY KEY, fLabel_fr TEXT COLLATE NOCASE);
CREATE TABLE tblCultivationsStatus (fCultivationStatusID INT PRIMARY KEY, fLabel_fr TEXT COLLATE NOCASE);
CREATE TABLE tblCultivationsLayouts (fCultivationLayoutID INT PRIMARY KEY, fLabel_fr TEXT COLLATE NOCASE);

-- Deleting a row deletes the rows that belong to it, as Access's cascading relationships do
CREATE TRIGGER trgPlantsDelete AFTER DELETE ON tblPlants BEGIN DELETE FROM tblListsPlants WHERE fPlantID = OLD.fPlantID; END;
CREATE TRIGGER trgListsDelete AFTER DELETE ON tblLists BEGIN DELETE FROM tblListsPlants WHERE fListID = OLD.fListID; END;
CREATE TRIGGER trgTimelinesDelete AFTER DELETE ON tblTimelines BEGIN DELETE FROM tblTimelinesPeriods WHERE fTimelineID = OLD.fTimelineID; END;
CREATE TRIGGER trgGroupsDelete AFTER DELETE ON tblGroups BEGIN DELETE FROM tblGroupsPlantsTypes WHERE fGroupID = OLD.fGroupID; END;
CREATE TRIGGER trgCultivationsDelete AFTER DELETE ON tblCultivations BEGIN DELETE FROM tblTasks WHERE fCultivationID = OLD.fCultivationID; END;

-- Saved queries that take parameters (a view cannot): the OleDb stand-in puts fSQL in place of
-- the name and binds the @names, one value per name, in order of first appearance.
CREATE TABLE tblSavedQueries (fName TEXT PRIMARY KEY, fSQL TEXT NOT NULL);
