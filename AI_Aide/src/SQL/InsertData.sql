INSERT INTO ProgramInfo (Version, ComponentName) VALUES ('1.0', 'Database Schema');
INSERT INTO Atmosphere (AtmoName) VALUES ('Tainted - Oxygen'), ('Tainted - Carbon Dioxide'), ('Tainted - Nitrogen'), ('Hostile - Methane'), ('Hostile - Sulfur Dioxide'), ('Hostile - Vaporous Dihydrous Monoxide'), ('Vacuum');
INSERT INTO EmpireTitles (Title, Prefix, Suffix) VALUES ('Empire', 1, 1), ('Republic', 1, 1), ('Federation', 1, 1), ('Hegemony', 1, 1), ('Dominion', 1, 0), ('Imperium', 1, 1), ('Commonwealth', 1, 1), ('Union', 1, 1), ('Star Kingdom', 0, 1), ('Collective', 0, 1), ('Confederacy', 1, 1), ('Concordance', 1, 0);
INSERT INTO StarNames (StarName) VALUES ('Achernar'), ('Acrux'), ('Adhara'), ('Albireo'), ('Alcor'), ('Aldebaran'), ('Algol'), ('Alnilam'), ('Alphard'), ('Altair'), ('Antares'), ('Arcturus'), ('Bellatrix'), ('Betelgeuse'), ('Canopus'), ('Capella'), ('Castor'), ('Deneb'), ('Diphda'), ('Dubhe'), ('Elnath'), ('Enif'), ('Fomalhaut'), ('Gacrux'), ('Hadar'), ('Hamal'), ('Izar'), ('Kochab'), ('Markab'), ('Menkar'), ('Merak'), ('Mimosa'), ('Mintaka'), ('Mirach'), ('Mizar'), ('Nunki'), ('Peacock'), ('Polaris'), ('Pollux'), ('Procyon'), ('Rasalhague'), ('Regulus'), ('Rigel'), ('Sabik'), ('Sadr'), ('Saiph'), ('Scheat'), ('Schedar'), ('Shaula'), ('Sirius'), ('Spica'), ('Suhail'), ('Thuban'), ('Unukalhai'), ('Vega'), ('Wezen'), ('Zaurak'), ('Zubenelgenubi');
INSERT INTO ResearchMaster (ProjectName, InitCost, ContinueCost, ProjectType, ProjectTree, ReqRP, PreReq1, PreReq2, Description) VALUES
('Basic Physics', 100, 10, 'Theoretical', 'Physics', 500, 0, 0, 'The laws of matter and energy.'),
('Advanced Physics', 250, 25, 'Theoretical', 'Physics', 1500, 1, 0, 'Field theory and exotic particles.'),
('Hyperspace Theory', 500, 50, 'Theoretical', 'Physics', 4000, 2, 0, 'The nature of the space between the stars.'),
('Basic Chemistry', 100, 10, 'Theoretical', 'Chemistry', 500, 0, 0, 'Elements, compounds and reactions.'),
('Materials Science', 250, 25, 'Theoretical', 'Chemistry', 1500, 4, 0, 'Alloys and composites for industry.'),
('Basic Biology', 100, 10, 'Theoretical', 'Biology', 500, 0, 0, 'The life sciences of the home world.'),
('Xenobiology', 300, 30, 'Theoretical', 'Biology', 2000, 6, 0, 'Life as it may be on other worlds.'),
('Fusion Power', 400, 40, 'Applied Science', 'Power', 2500, 2, 0, 'Energy from the fusion of light nuclei.'),
('Jump Drive', 800, 80, 'Applied Science', 'Propulsion', 5000, 3, 8, 'Ships that travel through hyperspace.'),
('Ion Engines', 300, 30, 'Applied Science', 'Propulsion', 1500, 1, 0, 'Efficient engines for space craft.'),
('Armor Plating', 300, 30, 'Applied Science', 'Ship Components', 1500, 5, 0, 'Hull plating that resists weapon fire.'),
('Laser Weapons', 400, 40, 'Applied Science', 'Weapons', 2500, 2, 0, 'Beams of coherent light as weapons.'),
('Deep Mining', 250, 25, 'Applied Science', 'Industry', 1500, 5, 0, 'Mines that reach deep into a world.'),
('Terraforming', 600, 60, 'Applied Science', 'Industry', 4000, 7, 13, 'Making other worlds fit to live on.');
