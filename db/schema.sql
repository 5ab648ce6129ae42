-- Tables that the pharmacy store's quotation list reads (PostgreSQL in place of the Oracle server).
CREATE TABLE SUPPLIER (
    SUN_SLNO integer PRIMARY KEY,
    SUC_NAME varchar(100) NOT NULL
);

CREATE TABLE MANUFACTURER (
    MFN_SLNO integer PRIMARY KEY,
    MFC_DESC varchar(100) NOT NULL
);

-- A quotation of a supplier, or of a manufacturer where no supplier is named, saved at a store counter of an HO.
CREATE TABLE PS_QUOTATION (
    QUC_SLNO serial PRIMARY KEY,
    QU_NO varchar(30) NOT NULL,
    QUD_DATE date NOT NULL,
    QUN_SUPPLIER integer REFERENCES SUPPLIER,
    QUN_MANUFACTURER integer REFERENCES MANUFACTURER,
    QUC_DESC varchar(200),
    QUD_EXPIRY date,
    QUN_AMOUNT numeric(14, 4) NOT NULL DEFAULT 0,
    QUC_CANCEL char(1) NOT NULL DEFAULT 'N',
    QUC_STORE_COUNTER varchar(20) NOT NULL,
    QUC_HO_CODE varchar(20) NOT NULL
);

-- The hospital's parameters: one row.
CREATE TABLE HOSPITAL_PARAM (
    HPN_AMOUNT_DECIMALS integer NOT NULL
);
INSERT INTO HOSPITAL_PARAM VALUES (2);

CREATE TABLE USER_MENU_RIGHTS (
    UMC_HO_CODE varchar(20) NOT NULL,
    UMC_USER_CODE varchar(20) NOT NULL,
    UMC_MODULE varchar(10) NOT NULL,
    UMC_MENU_TYPE char(1) NOT NULL,
    UMC_MENU_CODE varchar(30) NOT NULL,
    UMC_MENU_NAME varchar(100) NOT NULL,
    UMC_RIGHTS varchar(10) NOT NULL,
    PRIMARY KEY (UMC_HO_CODE, UMC_USER_CODE, UMC_MODULE, UMC_MENU_TYPE, UMC_MENU_CODE)
);
