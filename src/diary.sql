-- Schema of diary.mdb (a SQLite file). Dates are text 'yyyy-MM-dd HH:mm:ss' in DATETIME columns.
CREATE TABLE m_place (
    place_cd INT PRIMARY KEY,
    place_name TEXT,
    koshin_dt DATETIME
);

CREATE TABLE m_weather (
    weather_cd INT PRIMARY KEY,
    weather_name TEXT,
    koshin_dt DATETIME
);

CREATE TABLE m_bunrui (
    bunrui_cd TEXT PRIMARY KEY,
    bunrui_name TEXT,
    koshin_dt DATETIME
);

CREATE TABLE m_farm (
    farm_cd TEXT PRIMARY KEY,
    farm_name TEXT,
    daihyo_name TEXT,
    address1 TEXT,
    tel TEXT,
    fax TEXT,
    url_title1 TEXT,
    url_title2 TEXT,
    url_title3 TEXT,
    url1 TEXT,
    url2 TEXT,
    url3 TEXT,
    seica_id TEXT,
    seica_pass TEXT,
    toroku_no TEXT
);

CREATE TABLE t_diary (
    diary_dt DATETIME NOT NULL,
    place_cd INT NOT NULL,
    weather_cd INT,
    title TEXT,
    kiji TEXT,
    kion_max DOUBLE,
    kion_min DOUBLE,
    sitsudo DOUBLE,
    sagyo_flg BOOLEAN,
    bojo_flg BOOLEAN,
    PRIMARY KEY (diary_dt, place_cd)
);

-- The codes are Jet AutoNumbers (Long Integer, read back as Int32): a row inserted without one
-- gets the next number.
CREATE TRIGGER m_place_autonumber AFTER INSERT ON m_place WHEN NEW.place_cd IS NULL
BEGIN
    UPDATE m_place SET place_cd = (SELECT MAX(place_cd) + 1 FROM m_place) WHERE rowid = NEW.rowid;
END;

CREATE TRIGGER m_weather_autonumber AFTER INSERT ON m_weather WHEN NEW.weather_cd IS NULL
BEGIN
    UPDATE m_weather SET weather_cd = (SELECT MAX(weather_cd) + 1 FROM m_weather) WHERE rowid = NEW.rowid;
END;

-- Each entry moved one year on: joined on place_cd and diary_dt, it gives last year's article.
CREATE VIEW c_diary_1ago AS
    SELECT DateAdd('yyyy', 1, diary_dt) AS diary_dt, place_cd, kiji FROM t_diary;

-- Code 0 is the "none" entry that the lists leave out and the code falls back to.
INSERT INTO m_place (place_cd, place_name) VALUES (0, '');
INSERT INTO m_weather (weather_cd, weather_name) VALUES (0, '');
-- The farm row "001" that the screens read.
INSERT INTO m_farm VALUES ('001', '', '', '', '', '', '', '', '', '', '', '', '', '', '');
