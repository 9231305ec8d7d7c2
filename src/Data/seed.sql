-- Reference rows of a new garden database: what initDB keeps, and a small plant catalogue.

INSERT INTO tblSettings VALUES ('DBVersion', 1, NULL), ('UserID', 0, NULL), ('UserEmail', NULL, ''), ('UserZIP', NULL, ''), ('UserCity', NULL, ''), ('UserCountry', NULL, ''), ('UserLicenceKey', NULL, '');

INSERT INTO tblClimates VALUES (1, 'Tempéré', 1), (2, 'Méditerranéen', 1), (3, 'Montagnard', 1);
INSERT INTO tblAreasTypes VALUES (1, 'Pleine terre'), (2, 'Serre');
INSERT INTO tblBedsTypes VALUES (1, 'Rectangulaire'), (2, 'Ronde');
INSERT INTO tblCultivationsLayouts VALUES (1, 'Rangs verticaux'), (2, 'Rangs horizontaux'), (3, 'Grille'), (4, 'Toute la planche, selon l''espacement'), (5, 'Toute la planche, quantité libre');
INSERT INTO tblCultivationsStatus VALUES (1, 'A semer'), (2, 'Semé, à repiquer'), (3, 'En place');
INSERT INTO tblSeedingProcesses VALUES (1, 'Semis à l''intérieur puis repiquage', 'SEEDING'), (2, 'Semis sous serre puis repiquage', 'SEEDING'), (3, 'Semis en place sous abri', 'SEEDING'), (4, 'Semis en place en pleine terre', 'SEEDING'), (5, 'Plantation', 'PLANTING');
INSERT INTO tblRecurrences VALUES (1, 'Annuelle'), (2, 'Bisannuelle'), (3, 'Vivace');
INSERT INTO tblUnits VALUES (1, 'kg', 1), (2, 'pièce', 1);
INSERT INTO tblTasksTypes VALUES (1, 'Récolte', 1), (2, 'Arrosage', 1), (3, 'Désherbage', 1);
INSERT INTO tblLists VALUES (1, 'Liste de souhaits', 1), (2, 'Favoris', 1);
INSERT INTO tblSuppliers VALUES (1, 'Aucun fournisseur', NULL, 1), (2, 'Graines du potager', 'https://graines.example', 0);
INSERT INTO tblPlantsClasses VALUES (1, 'Légumes-fruits', 1), (2, 'Légumes-racines', 1), (3, 'Légumes-feuilles', 1), (4, 'Légumes-bulbes', 1), (5, 'Légumes-tiges', 1),
  (6, 'Légumes-fleurs', 1), (7, 'Légumineuses', 1), (8, 'Aromatiques', 1), (9, 'Fleurs', 1);

-- Species (their icons are Images/PlantsTypes/Template1/<fPlantTypeID>.png)
INSERT INTO tblPlantsTypes VALUES (1, 'Tomate', 80, 50, 1, 1), (2, 'Carotte', 25, 5, 2, 1), (3, 'Laitue', 30, 30, 3, 1), (4, 'Haricot', 40, 10, 1, 1);
INSERT INTO tblAssociations (fPlantTypeID_1, fPlantTypeID_2, fValue) VALUES (1, 2, 1), (2, 3, 1), (1, 4, 0);

-- A variety, sold by no supplier, weighed in kg
INSERT INTO tblPlants (fPlantID, fPlantTypeID, fSupplierID, fUnitID, fInStock, fSpaceBetweenRows, fSpaceBetweenPlants, fLabel_fr) VALUES (1, 1, 1, 1, 0, 80, 50, 'Tomate Coeur de boeuf');

-- Template calendars of each species (1-4) and of the variety (5), temperate climate, open ground
INSERT INTO tblTimelines VALUES (1, 0, 1, 1, 1, 1, 1), (2, 0, 2, 1, 1, 1, 4), (3, 0, 3, 1, 1, 1, 4), (4, 0, 4, 1, 1, 1, 4), (5, 1, 0, 1, 1, 1, 1);
INSERT INTO tblTimelinesPeriods (fTimelineID, fFortnightNumber, fSowingInside, fSowingOutside, fPlanting, fHarvest) VALUES
  (1, 5, 1, 0, 0, 0), (1, 6, 1, 0, 0, 0), (1, 9, 0, 0, 1, 0), (1, 10, 0, 0, 1, 0), (1, 15, 0, 0, 0, 1), (1, 16, 0, 0, 0, 1), (1, 17, 0, 0, 0, 1), (1, 18, 0, 0, 0, 1),
  (2, 6, 0, 1, 0, 0), (2, 7, 0, 1, 0, 0), (2, 8, 0, 1, 0, 0), (2, 13, 0, 0, 0, 1), (2, 14, 0, 0, 0, 1), (2, 15, 0, 0, 0, 1),
  (3, 6, 0, 1, 0, 0), (3, 7, 0, 1, 0, 0), (3, 11, 0, 0, 0, 1), (3, 12, 0, 0, 0, 1),
  (4, 9, 0, 1, 0, 0), (4, 10, 0, 1, 0, 0), (4, 14, 0, 0, 0, 1), (4, 15, 0, 0, 0, 1), (4, 16, 0, 0, 0, 1),
  (5, 5, 1, 0, 0, 0), (5, 6, 1, 0, 0, 0), (5, 9, 0, 0, 1, 0), (5, 10, 0, 0, 1, 0), (5, 15, 0, 0, 0, 1), (5, 16, 0, 0, 0, 1), (5, 17, 0, 0, 0, 1), (5, 18, 0, 0, 0, 1);
