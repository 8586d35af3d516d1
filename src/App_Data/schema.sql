-- The pharmacy store tables that the page reads and writes.
CREATE TABLE IF NOT EXISTS medcategory (
    medcatcode varchar(20) PRIMARY KEY,
    medcatdesc varchar(100) NOT NULL
);

CREATE TABLE IF NOT EXISTS item (
    it_code integer PRIMARY KEY,
    itc_desc varchar(200) NOT NULL,
    medcatcode varchar(20) NOT NULL REFERENCES medcategory,
    itn_pack integer NOT NULL DEFAULT 1,
    itn_strip integer NOT NULL DEFAULT 1
);

-- Stock and levels of an item at one store counter.
CREATE TABLE IF NOT EXISTS storestock (
    storecounter varchar(20),
    it_code integer REFERENCES item,
    qty integer NOT NULL DEFAULT 0,
    minstock integer NOT NULL DEFAULT 0,
    maxstock integer NOT NULL DEFAULT 0,
    minrol integer NOT NULL DEFAULT 0,
    medrol integer NOT NULL DEFAULT 0,
    maxrol integer NOT NULL DEFAULT 0,
    PRIMARY KEY (storecounter, it_code)
);
