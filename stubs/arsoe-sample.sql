-- Stand-in for the outside data centre's herd-book and milk-recording data (not to be had here): a few
-- sample rows for the local copies in schema arsoe, dated from the current date, so that the program can be tried.

-- Sires, dams and the maternal grandsire, then the six animals to register:
-- 0001 male, 0002 heifer, 0003 first-lactation cow, 0004 multiparous cow in lactation, 0005 dry cow,
-- 8812340006 a Vosgienne cow held in the Vosgienne herd book.
INSERT INTO arsoe.bov (code_pays, numero_national, nom, sexe, code_race, date_naissance, numero_travail,
                       code_pays_pere, numero_national_pere, code_pays_mere, numero_national_mere, numero_cheptel) VALUES
    ('FR', '3512000003', 'ALTON', 1, 'PH', current_date - 5000, '0003', NULL, NULL, NULL, NULL, NULL),
    ('FR', '2912000001', 'JASPER', 1, 'PH', current_date - 3000, '0001', NULL, NULL, NULL, NULL, NULL),
    ('FR', '8812000002', 'HOHNECK', 1, 'VO', current_date - 3200, '0002', NULL, NULL, NULL, NULL, NULL),
    ('FR', '6700000101', 'NIVEAU', 2, 'PH', current_date - 3100, '0101', 'FR', '3512000003', NULL, NULL, '67123456'),
    ('FR', '8800000102', 'GENTIANE', 2, 'VO', current_date - 3300, '0102', 'FR', '8812000002', NULL, NULL, '88123456'),
    ('FR', '6712340001', 'ROCKY', 1, 'PH', current_date - 500, '0001', 'FR', '2912000001', 'FR', '6700000101', '67123456'),
    ('FR', '6712340002', 'PEPITE', 2, 'PH', current_date - 650, '0002', 'FR', '2912000001', 'FR', '6700000101', '67123456'),
    ('FR', '6712340003', 'OPALE', 2, 'PH', current_date - 1000, '0003', 'FR', '2912000001', 'FR', '6700000101', '67123456'),
    ('FR', '6712340004', 'MIRABELLE', 2, 'PH', current_date - 2200, '0004', 'FR', '3512000003', 'FR', '6700000101', '68111222'),
    ('FR', '6712340005', 'LUNE', 2, 'PH', current_date - 1900, '0005', 'FR', '2912000001', 'FR', '6700000101', '67999999'),
    ('FR', '8812340006', 'BRUYERE', 2, 'VO', current_date - 1520, '0006', 'FR', '8812000002', 'FR', '8800000102', '88123456');

-- Holders: 67999999 has no address; 88123456 is only in the Vosgienne herd book.
INSERT INTO arsoe.adr (numero_cheptel, destinataire1, adresse_voie, distribution_speciale, code_postal, commune) VALUES
    ('67123456', 'EARL DU MOULIN', '12 rue des Vergers', NULL, '67210', 'OBERNAI'),
    ('68111222', 'GAEC DE LA THUR', '4 route de Thann', 'Lieu-dit Weiherhof', '68700', 'CERNAY'),
    ('67999999', 'M. MULLER PAUL', NULL, NULL, NULL, NULL);
INSERT INTO arsoe.rvg_chepco (numero_cheptel, destinataire1, adresse_voie, distribution_speciale, code_postal, commune) VALUES
    ('88123456', 'GAEC DES HAUTES CHAUMES', '3 chemin du Col', NULL, '88400', 'GERARDMER');

INSERT INTO arsoe.fg (code_pays, numero_national, date_velage) VALUES
    ('FR', '6712340003', current_date - 200),
    ('FR', '6712340004', current_date - 1450), ('FR', '6712340004', current_date - 1050), ('FR', '6712340004', current_date - 100),
    ('FR', '6712340005', current_date - 1100), ('FR', '6712340005', current_date - 400),
    ('FR', '8812340006', current_date - 800), ('FR', '8812340006', current_date - 150);

INSERT INTO arsoe.evtrepro (code_pays, numero_national, date_evenement, type_evenement) VALUES
    ('FR', '6712340002', current_date - 60, 'IA'),
    ('FR', '6712340003', current_date - 70, 'IA'), ('FR', '6712340003', current_date - 40, 'IA'),
    ('FR', '6712340004', current_date - 30, 'IA'),
    ('FR', '6712340005', current_date - 120, 'IA'),
    ('FR', '8812340006', current_date - 50, 'MN');

INSERT INTO arsoe.tarissement (code_pays, numero_national, date_tarissement) VALUES
    ('FR', '6712340004', current_date - 1110),
    ('FR', '6712340005', current_date - 60);

INSERT INTO arsoe.cl_lact (code_pays, numero_national, numero_lactation, date_velage, type_performance,
                           duree_lactation, lait_305_jours, tb_305_jours, ta_305_jours) VALUES
    ('FR', '6712340003', 1, current_date - 200, 'MCM', 200, NULL, NULL, NULL),
    ('FR', '6712340004', 1, current_date - 1450, '305', 305, 8950, 41.2, 32.8),
    ('FR', '6712340004', 2, current_date - 1050, 'FV', 340, NULL, NULL, NULL),
    ('FR', '6712340004', 3, current_date - 100, 'MC', 100, NULL, NULL, NULL),
    ('FR', '6712340005', 1, current_date - 1100, 'XX', NULL, NULL, NULL, NULL),
    ('FR', '6712340005', 2, current_date - 400, '305', 340, 9620, 39.5, 31.9),
    ('FR', '8812340006', 1, current_date - 800, '305', 305, 5210, 38.1, 33.4),
    ('FR', '8812340006', 2, current_date - 150, 'MC', 150, NULL, NULL, NULL);

INSERT INTO arsoe.cl_obsv (code_pays, numero_national, numero_lactation, date_controle, lait, tb, ta) VALUES
    ('FR', '6712340003', 1, current_date - 170, 27.4, 40.1, 31.5),
    ('FR', '6712340003', 1, current_date - 140, 29.8, 39.2, 31.0),
    ('FR', '6712340003', 1, current_date - 110, 28.1, 41.0, 32.2),
    ('FR', '6712340004', 3, current_date - 80, 38.6, 38.0, 30.9),
    ('FR', '6712340004', 3, current_date - 50, 41.2, 37.4, 31.1),
    ('FR', '6712340004', 3, current_date - 20, 39.0, 39.8, 32.0),
    ('FR', '8812340006', 2, current_date - 120, 21.5, 37.2, 33.0),
    ('FR', '8812340006', 2, current_date - 90, 23.0, 38.4, 33.6);

-- MajIC load log: BOV loaded twice, ADR logged with surrounding spaces; GEN, MVT, CL_OBSV, ... never loaded.
INSERT INTO arsoe.majic_table (nom_table_locale, date_maj_ok) VALUES
    ('arsoe.BOV', current_date - 8), ('arsoe.BOV', current_date - 1),
    ('arsoe.FG', current_date - 1), ('arsoe.FG_DERNIER_MOIS', current_date - 1),
    (' arsoe.ADR ', current_date - 15),
    ('arsoe.CL_LACT', current_date - 3), ('arsoe.EVTREPRO', current_date - 2),
    ('arsoe.RVG_BOVIDE', current_date - 30), ('arsoe.RVG_CHEPCO', current_date - 30);
