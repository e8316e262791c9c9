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

-- == Animal data (schema arsoe) and its load log ==
