-- Tables of the tool registry, as the program reads and writes them. No rows: a user's data is
-- theirs. Load into an empty database made with CHARACTER SET utf8mb4.

CREATE TABLE catalogue_login (
    company VARCHAR(50),
    ximgadr VARCHAR(255)
);

-- Employees: dask is the employee's code (card), darid the user id of the start command.
CREATE TABLE dar (
    darid INT AUTO_INCREMENT PRIMARY KEY,
    d_pav VARCHAR(100),
    d_var VARCHAR(100),
    dask VARCHAR(50),
    del_date DATE
);

CREATE TABLE pr_zodynas (
    pr_id INT AUTO_INCREMENT PRIMARY KEY,
    pr_pavad VARCHAR(255)
);

CREATE TABLE goods_v (
    prid INT AUTO_INCREMENT PRIMARY KEY,
    pr_id INT,
    g_kodas VARCHAR(50),
    prvieta VARCHAR(100),
    del_date DATE
);

CREATE TABLE goods_details (
    prid INT,
    big_image VARCHAR(255)
);

CREATE TABLE scd_lipd (
    prid INT,
    barkod VARCHAR(50)
);

CREATE TABLE sandeliai (
    paid INT AUTO_INCREMENT PRIMARY KEY,
    pavad VARCHAR(100),
    del_date DATE
);

-- Movements: `add` 0 handed out, 1 returned, 3 put into a warehouse. darid and paid are text,
-- for the forms write '' and "0" there.
CREATE TABLE tu_registr (
    tu_id INT AUTO_INCREMENT PRIMARY KEY,
    prid INT,
    darid VARCHAR(20),
    `add` INT,
    date DATE,
    time TIME,
    prid_info VARCHAR(50),
    darb_info VARCHAR(50),
    user INT,
    paid VARCHAR(20)
);

-- Codes read by the barcode scanner: prefiksas '1' an employee, '2' a tool.
CREATE TABLE tu_registr_reg (
    kodas VARCHAR(50),
    prefiksas VARCHAR(5)
);

-- Characteristics: names (tipas 'd' for employees) and an employee's (did) values.
CREATE TABLE charak_iv_zod (
    cizid INT AUTO_INCREMENT PRIMARY KEY,
    pavad VARCHAR(100),
    tipas VARCHAR(5)
);

CREATE TABLE charak_iv_dat (
    cizid INT,
    did INT,
    reiksme VARCHAR(255)
);
