-- Main database schema (SQLite). Units: RA in hours + minutes where split (minutes to one decimal),
-- Dec in degrees + minutes (a negative declination carries the minus sign on both parts).
-- constellations: ra_* in decimal hours, dec_* in degrees. constellation_shapes: ra in decimal hours.
-- ppm_stars: ra and dec in decimal degrees.
CREATE TABLE constellations (
    code TEXT,
    name TEXT,
    span_ra_0hr_yn TEXT,
    ra_mid_point FLOAT,
    dec_mid_point FLOAT,
    ra_min_boundary FLOAT,
    ra_max_boundary FLOAT,
    dec_min_boundary FLOAT,
    dec_max_boundary FLOAT,
    first_mag_stars TEXT,
    area_sq_degrees INTEGER,
    comments TEXT,
    messier_objects TEXT
);
CREATE TABLE brightest_stars (
    letter TEXT,
    const_code TEXT,
    const_letter TEXT,
    ra_hr INTEGER,
    ra_mins FLOAT,
    dec_degs INTEGER,
    dec_mins INTEGER,
    V FLOAT,
    BV FLOAT,
    spectral_type TEXT,
    PI TEXT,
    Mv TEXT,
    D TEXT,
    Mu TEXT,
    PA TEXT,
    RV TEXT,
    remarks TEXT,
    name TEXT
);
CREATE TABLE ppm_stars (
    id TEXT,
    vmag FLOAT,
    spectral_type TEXT,
    ra FLOAT,
    dec FLOAT,
    sao_nbr TEXT,
    notes TEXT,
    class TEXT,
    star_name TEXT
);
CREATE TABLE messier (
    nbr INTEGER,
    type TEXT,
    const_code TEXT,
    magnitude FLOAT,
    ra_hrs INTEGER,
    ra_mins FLOAT,
    dec_degs INTEGER,
    dec_mins INTEGER,
    dist TEXT,
    how_big TEXT,
    comments TEXT,
    notes TEXT,
    ngc_ic_nbr INTEGER,
    ngc_ic TEXT
);
CREATE TABLE caldwell (
    nbr INTEGER,
    ngc_ic TEXT,
    const TEXT,
    type TEXT,
    ra_hrs INTEGER,
    ra_mins FLOAT,
    dec_degs INTEGER,
    dec_mins INTEGER,
    magnitude FLOAT,
    how_big TEXT,
    comments TEXT,
    notes TEXT,
    dist TEXT,
    ngc_or_ic TEXT,
    ngc_nbr INTEGER
);
CREATE TABLE ngc (
    id TEXT,
    ngc_or_ic TEXT,
    const TEXT,
    type TEXT,
    ra_hrs INTEGER,
    ra_mins FLOAT,
    dec_degs INTEGER,
    dec_mins INTEGER,
    magnitude FLOAT,
    diam FLOAT,
    description TEXT
);
CREATE TABLE ngc_descriptions (
    code TEXT,
    meaning TEXT
);
CREATE TABLE deep_sky_object_types (
    type TEXT,
    description TEXT
);
CREATE TABLE constellation_shapes (
    const_code TEXT,
    seq INTEGER,
    ra FLOAT,
    dec FLOAT
);
CREATE TABLE constellation_boundaries (
    ra FLOAT,
    dec FLOAT,
    const_code TEXT,
    point_type TEXT,
    seq INTEGER
);
