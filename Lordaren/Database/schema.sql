-- Database of the livestock-show module: tables and reference rows.
-- Create a database from it with: psql -d <database> -f Lordaren/Database/schema.sql
-- The animal-data tables (schema arsoe) are local copies of an outside data centre; sample rows for
-- them are in stubs/arsoe-sample.sql.

DROP SCHEMA IF EXISTS manif CASCADE;
DROP SCHEMA IF EXISTS arsoe CASCADE;
DROP SCHEMA IF EXISTS ref CASCADE;
CREATE SCHEMA ref;
CREATE SCHEMA manif;
CREATE SCHEMA arsoe;

-- == Reference lists: breeds, categories, milk-performance types ==
-- The "TT" rows are the "all breeds" / "all categories" entries (Race.ToutesRaces, CategorieBovinPresente.ToutesCategories).
CREATE TABLE ref.race (
    code_race varchar(4) PRIMARY KEY,
    libelle_detaille varchar(60) NOT NULL
);
INSERT INTO ref.race (code_race, libelle_detaille) VALUES
    ('TT', '[Toutes]'), ('PH', 'Prim''Holstein'), ('MO', 'Montbéliarde'), ('VO', 'Vosgienne'),
    ('SI', 'Simmental'), ('BR', 'Brune'), ('NO', 'Normande');

CREATE TABLE ref.categorie_bovin_presente (
    code varchar(4) PRIMARY KEY,
    libelle varchar(60) NOT NULL,
    ordre int NOT NULL
);
INSERT INTO ref.categorie_bovin_presente (code, libelle, ordre) VALUES
    ('TT', '[Toutes]', 0), ('GE', 'Génisse', 1), ('GL', 'Primipare en lactation', 2),
    ('VL', 'Vache en lactation', 3), ('VT', 'Vache tarie', 4), ('MA', 'Mâle', 5);

CREATE TABLE ref.ref_ede_divers (
    type_ref varchar(10) NOT NULL,
    code varchar(10) NOT NULL,
    libelle varchar(100) NOT NULL,
    PRIMARY KEY (type_ref, code)
);
-- MAETPL: milk-performance types (305: full lactation; MC/MCM: running lactation, best test-day;
-- FV: freshly calved, no figures yet; XX: no performance).
INSERT INTO ref.ref_ede_divers (type_ref, code, libelle) VALUES
    ('MAETPL', '305', 'Lactation de 305 jours'),
    ('MAETPL', 'MC', 'Lactation en cours (meilleur contrôle)'),
    ('MAETPL', 'MCM', 'Lactation en cours (meilleur contrôle du mois)'),
    ('MAETPL', 'FV', 'Fraîche vêlée'),
    ('MAETPL', 'XX', 'Sans performance');

-- == Shows and participation rules ==
CREATE TABLE manif.evenement (
    id_evenement serial PRIMARY KEY,
    titre varchar(60) NOT NULL,
    date_manifestation date NOT NULL,
    annee int NOT NULL,
    user_creation varchar(50), date_creation timestamp, user_maj varchar(50), date_maj timestamp
);

-- A rule an animal must meet to take part; empty bounds are no rule; code "TT" = all breeds / categories.
CREATE TABLE manif.critere_participation (
    id_crit_participation serial PRIMARY KEY,
    code_evenement int NOT NULL REFERENCES manif.evenement ON DELETE CASCADE,
    code_race varchar(4) NOT NULL REFERENCES ref.race,
    code_categorie varchar(4) NOT NULL REFERENCES ref.categorie_bovin_presente,
    numero_lactation numeric, age_minimum numeric, age_maximum numeric, lait_minimum numeric,
    lait_meilleur_controle_minimum numeric, tb_minimum numeric, ta_minimum numeric,
    age_premier_velage_minimum numeric, age_premier_velage_maximum numeric, commentaire text,
    user_creation varchar(50), date_creation timestamp, user_maj varchar(50), date_maj timestamp
);

-- == Breed groups and sections ==
CREATE TABLE manif.groupe (
    id_groupe serial PRIMARY KEY,
    code_evenement int NOT NULL REFERENCES manif.evenement,
    code_race varchar(4) NOT NULL REFERENCES ref.race,
    titre varchar(60) NOT NULL,
    ordre int NOT NULL,
    catalogue_envoye boolean NOT NULL DEFAULT false,
    date_envoi_catalogue date,
    user_creation varchar(50), date_creation timestamp, user_maj varchar(50), date_maj timestamp
);

-- sexe: 0 all, 1 male, 2 female; ages in months; empty bounds accept everything.
CREATE TABLE manif.section (
    id_section serial PRIMARY KEY,
    code_groupe int NOT NULL REFERENCES manif.groupe ON DELETE CASCADE,
    description varchar(60) NOT NULL,
    num_ordre int NOT NULL,
    code_categorie varchar(4) NOT NULL REFERENCES ref.categorie_bovin_presente,
    sexe int NOT NULL DEFAULT 0,
    numero_lactation_minimum numeric, numero_lactation_maximum numeric,
    age_minimum numeric, age_maximum numeric,
    user_creation varchar(50), date_creation timestamp, user_maj varchar(50), date_maj timestamp
);

-- == Registered animals and their alerts ==
-- An animal registered for a show, filled from the animal data (schema arsoe) and edited by hand.
-- sexe: 1 male, 2 female; ages in months; numero_ordre: catalogue number.
CREATE TABLE manif.bovin_presente (
    id_bovin serial PRIMARY KEY,
    code_evenement int NOT NULL REFERENCES manif.evenement,
    code_pays varchar(2) NOT NULL,
    numero_national varchar(12) NOT NULL,
    nom_bovin varchar(50), sexe int NOT NULL DEFAULT 2, code_race_sujet varchar(4),
    date_naissance date, age_mois numeric, numero_travail varchar(4),
    code_pays_mere varchar(2), numero_national_mere varchar(12), nom_mere varchar(50), code_race_mere varchar(4),
    code_pays_pere varchar(2), numero_national_pere varchar(12), nom_pere varchar(50), code_race_pere varchar(4),
    nom_grand_pere_maternel varchar(50),
    numero_tiers_detenteur varchar(8), numero_cheptel_detenteur varchar(8), nom_cheptel_detenteur varchar(60),
    adr1_cheptel_detenteur varchar(60), adr2_cheptel_detenteur varchar(60),
    code_postal_cheptel_detenteur varchar(5), ville_cheptel_detenteur varchar(60),
    code_categorie varchar(4) REFERENCES ref.categorie_bovin_presente,
    date_premier_velage date, age_premier_velage numeric, date_dernier_velage date, date_derniere_ia date,
    numero_lactation_en_cours numeric, type_performance_laitiere varchar(10),
    perf_lait_numero_lactation numeric, perf_lait_duree_lactation numeric, perf_lait_production_305_jours numeric,
    perf_lait_tb_305_jours numeric, perf_lait_ta_305_jours numeric,
    perf_lait_date_controle date, perf_lait_prod_meilleur_controle numeric,
    code_section int REFERENCES manif.section,
    numero_ordre varchar(10),
    user_creation varchar(50), date_creation timestamp, user_maj varchar(50), date_maj timestamp,
    UNIQUE (code_evenement, code_pays, numero_national)
);

-- An alert on a registered animal: a participation rule of the show it fails (code_alerte "CRIT<id>").
CREATE TABLE manif.alerte_bovin_presente (
    id_alerte serial PRIMARY KEY,
    code_bovin int NOT NULL REFERENCES manif.bovin_presente ON DELETE CASCADE,
    code_alerte varchar(20) NOT NULL,
    libelle varchar(255),
    commentaire varchar(255),
    est_levee boolean NOT NULL DEFAULT false,
    date_levee timestamp, utilisateur_levee varchar(50),
    user_creation varchar(50), date_creation timestamp, user_maj varchar(50), date_maj timestamp
);


-- == Animal data (schema arsoe) and its load log ==
-- Local copies of the outside data centre's herd-book and milk-recording tables (sample rows:
-- stubs/arsoe-sample.sql). Animals are keyed by country code + national number; sexe: 1 male, 2 female.
CREATE TABLE arsoe.bov (
    code_pays varchar(2) NOT NULL,
    numero_national varchar(12) NOT NULL,
    nom varchar(50), sexe int NOT NULL, code_race varchar(4), date_naissance date, numero_travail varchar(4),
    code_pays_pere varchar(2), numero_national_pere varchar(12),
    code_pays_mere varchar(2), numero_national_mere varchar(12),
    numero_cheptel varchar(8),
    PRIMARY KEY (code_pays, numero_national)
);

-- Holders (herds) of the main herd book (ADR) and of the Vosgienne herd book (RVG_CHEPCO).
CREATE TABLE arsoe.adr (
    numero_cheptel varchar(8) PRIMARY KEY,
    destinataire1 varchar(60), adresse_voie varchar(60), distribution_speciale varchar(60),
    code_postal varchar(5), commune varchar(60)
);
CREATE TABLE arsoe.rvg_chepco (LIKE arsoe.adr INCLUDING ALL);

-- Calvings (fins de gestation), inseminations and other breeding events (type IA, TE, MN, ME), dry-offs.
CREATE TABLE arsoe.fg (
    code_pays varchar(2) NOT NULL, numero_national varchar(12) NOT NULL, date_velage date NOT NULL,
    PRIMARY KEY (code_pays, numero_national, date_velage)
);
CREATE TABLE arsoe.evtrepro (
    code_pays varchar(2) NOT NULL, numero_national varchar(12) NOT NULL, date_evenement date NOT NULL,
    type_evenement varchar(2) NOT NULL
);
CREATE TABLE arsoe.tarissement (
    code_pays varchar(2) NOT NULL, numero_national varchar(12) NOT NULL, date_tarissement date NOT NULL
);

-- Lactations (type_performance: ref MAETPL; 305-day figures in kg and g/kg) and their test-days.
CREATE TABLE arsoe.cl_lact (
    code_pays varchar(2) NOT NULL, numero_national varchar(12) NOT NULL, numero_lactation int NOT NULL,
    date_velage date, type_performance varchar(10), duree_lactation int,
    lait_305_jours numeric, tb_305_jours numeric, ta_305_jours numeric,
    PRIMARY KEY (code_pays, numero_national, numero_lactation)
);
CREATE TABLE arsoe.cl_obsv (
    code_pays varchar(2) NOT NULL, numero_national varchar(12) NOT NULL, numero_lactation int NOT NULL,
    date_controle date NOT NULL, lait numeric, tb numeric, ta numeric
);

-- MajIC load log: one row per good load of a local table (nom_table_locale like 'arsoe.BOV').
CREATE TABLE arsoe.majic_table (
    id serial PRIMARY KEY,
    nom_table_locale varchar(60) NOT NULL,
    date_maj_ok timestamp NOT NULL
);
