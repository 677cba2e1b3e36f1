-- CRMREPORT database. Loaded once, when the database is new (start script).
-- No sample data ships: the books are the accounting program's to fill.
--
-- Conventions every page follows:
--  * Books are per company (companyno). A financial year is a date range of its company.
--  * Amounts: a party's balance is debit-positive (what it owes the company).
--    Opening balances are signed the same way (a supplier's opening is negative).
--    accounts.opening is the balance when the party's books start; its balance on a date is the
--    opening plus every voucher up to that date, earlier years included (a year's opening is the
--    balance on the day before the year starts).
--  * Voucher types (field98) and their effect on the party:
--      'Sales', 'Payment', 'Debit Note'          debit the party  (+)
--      'Receipt', 'Purchase', 'Credit Note'      credit the party (-)
--    field06 is the voucher total (positive); billamt + freightamt is its split.
--  * Receivable parties are those of groups with nature 'DEBTORS', payable those of 'CREDITORS'.

-- Who may log in -------------------------------------------------------------
CREATE TABLE roles (
    roleid    serial PRIMARY KEY,
    rolename  text NOT NULL UNIQUE
);
-- One row a menu page (its file name, e.g. 'RECEIVABLE.aspx') the role may open.
CREATE TABLE role_rights (
    roleid    int NOT NULL REFERENCES roles ON DELETE CASCADE,
    pagename  text NOT NULL,
    PRIMARY KEY (roleid, pagename)
);
CREATE TABLE users (
    loginid   serial PRIMARY KEY,
    username  text NOT NULL UNIQUE,
    password  text NOT NULL,
    roleid    int REFERENCES roles          -- NULL: every page (the registered owner)
);
-- The product registration made on NEWUSER.aspx (shown in the master's About panel).
CREATE TABLE registration (
    id            serial PRIMARY KEY,
    custid        text NOT NULL,
    name          text NOT NULL,
    city          text,
    state         text,
    mobile        text,
    email         text,
    producttype   text,
    folder        text,
    licensetype   text NOT NULL,        -- 'Demo' or 'License'
    licensekey    text,
    software      text,
    serialno      text,
    version       text,
    subexpdate    date,
    licexpdate    date,
    dealername    text,
    created       timestamp NOT NULL DEFAULT now()
);

-- Companies and their settings ----------------------------------------------
CREATE TABLE company (
    field01          serial PRIMARY KEY,  -- company no
    field02          text NOT NULL,       -- company name
    datapath         text,                -- data folder path (Set Folder Path)
    noofyear         int NOT NULL DEFAULT 1,
    defaultpath      text,
    removeprefix     text,
    removesuffix     text,
    sessiontimeout   int NOT NULL DEFAULT 20,
    wamode           text NOT NULL DEFAULT 'EXE',     -- EXE, API, OFFICIAL
    loginscope       text NOT NULL DEFAULT 'COMPANY', -- COMPANY, USER, GENERAL
    metaphoneid      text,
    metabusinessid   text,
    metatoken        text,
    billcolor        text,
    freightcolor     text,
    netcolor         text,
    range1           int NOT NULL DEFAULT 30,   -- day ranges of the age-wise reports
    range2           int NOT NULL DEFAULT 60,
    range3           int NOT NULL DEFAULT 90,
    range4           int NOT NULL DEFAULT 120,
    hasfreight       boolean NOT NULL DEFAULT true
);
CREATE TABLE years (
    field01    serial PRIMARY KEY,   -- year no
    companyno  int NOT NULL REFERENCES company ON DELETE CASCADE,
    field02    date NOT NULL,        -- from
    field03    date NOT NULL         -- to
);
-- Settings a page keeps per company, by name (e.g. the ledger's chosen columns).
CREATE TABLE page_settings (
    companyno  int NOT NULL REFERENCES company ON DELETE CASCADE,
    name       text NOT NULL,
    value      text,
    PRIMARY KEY (companyno, name)
);
-- The Sales Bill page's columns, set in Company Setup.
CREATE TABLE salesbill_columns (
    companyno  int NOT NULL REFERENCES company ON DELETE CASCADE,
    col        text NOT NULL,
    caption    text NOT NULL,
    seq        int NOT NULL DEFAULT 0,
    width      int NOT NULL DEFAULT 100,
    show       boolean NOT NULL DEFAULT true,
    isfixed    boolean NOT NULL DEFAULT false,
    PRIMARY KEY (companyno, col)
);

-- The books ------------------------------------------------------------------
CREATE TABLE acgroups (
    field01    serial PRIMARY KEY,
    companyno  int NOT NULL REFERENCES company ON DELETE CASCADE,
    field02    text NOT NULL,                   -- group name
    nature     text NOT NULL DEFAULT 'OTHER'    -- DEBTORS, CREDITORS, OTHER
);
CREATE TABLE accounts (
    field01        serial PRIMARY KEY,          -- party id
    companyno      int NOT NULL REFERENCES company ON DELETE CASCADE,
    accountname    text NOT NULL,
    groupid        int REFERENCES acgroups,
    city           text,
    area           text,
    state          text,
    mobile1        text,
    mobile2        text,
    salesman       text,
    refparty       text,                        -- reference party (referred by)
    opening        numeric(14,2) NOT NULL DEFAULT 0,  -- opening balance
    opbill         numeric(14,2) NOT NULL DEFAULT 0,  -- its bill part
    opfreight      numeric(14,2) NOT NULL DEFAULT 0,  -- its freight part
    creditdays     int NOT NULL DEFAULT 0,
    creditlimit    numeric(14,2) NOT NULL DEFAULT 0,
    prevyearamt    numeric(14,2)                -- Previous Year Amount page
);
CREATE TABLE itemgroups (
    field01    serial PRIMARY KEY,
    companyno  int NOT NULL REFERENCES company ON DELETE CASCADE,
    field02    text NOT NULL
);
CREATE TABLE itemcategories (
    field01    serial PRIMARY KEY,
    companyno  int NOT NULL REFERENCES company ON DELETE CASCADE,
    field02    text NOT NULL
);
CREATE TABLE classifications (
    field01    serial PRIMARY KEY,
    companyno  int NOT NULL REFERENCES company ON DELETE CASCADE,
    field02    text NOT NULL
);
CREATE TABLE items (
    field01     serial PRIMARY KEY,             -- item id
    companyno   int NOT NULL REFERENCES company ON DELETE CASCADE,
    itemname    text NOT NULL,
    groupid     int REFERENCES itemgroups,
    categoryid  int REFERENCES itemcategories,
    openingqty  numeric(14,3) NOT NULL DEFAULT 0
);
-- Opening stock per item and classification, with the rate set on Product Opening Rate.
CREATE TABLE item_opening (
    productid         int NOT NULL REFERENCES items ON DELETE CASCADE,
    classificationid  int NOT NULL REFERENCES classifications ON DELETE CASCADE,
    qty               numeric(14,3) NOT NULL DEFAULT 0,
    rate              numeric(14,2) NOT NULL DEFAULT 0,
    PRIMARY KEY (productid, classificationid)
);
CREATE TABLE vouchers (
    field01     serial PRIMARY KEY,             -- voucher id
    companyno   int NOT NULL REFERENCES company ON DELETE CASCADE,
    field98     text NOT NULL,                  -- type (see above)
    field02     date NOT NULL,                  -- date
    field12     text,                           -- bill no
    partyid     int NOT NULL REFERENCES accounts ON DELETE CASCADE,
    field06     numeric(14,2) NOT NULL DEFAULT 0, -- total
    billamt     numeric(14,2) NOT NULL DEFAULT 0,
    freightamt  numeric(14,2) NOT NULL DEFAULT 0,
    duedays     int NOT NULL DEFAULT 0,
    pricelist   text,
    narration   text
);
-- Item lines of a voucher; expense/tax lines have no item and carry their name.
CREATE TABLE voucher_items (
    id           serial PRIMARY KEY,
    voucherid    int NOT NULL REFERENCES vouchers ON DELETE CASCADE,
    itemid       int REFERENCES items,
    expensename  text,
    qty          numeric(14,3) NOT NULL DEFAULT 0,
    rate         numeric(14,2) NOT NULL DEFAULT 0,
    amount       numeric(14,2) NOT NULL DEFAULT 0
);
CREATE INDEX vouchers_party ON vouchers (partyid, field02);
CREATE INDEX voucher_items_voucher ON voucher_items (voucherid);

-- The call log (Collection, Reminder, Inactive Party ...) ---------------------
CREATE TABLE remarks (
    sqlremid   serial PRIMARY KEY,
    companyno  int NOT NULL REFERENCES company ON DELETE CASCADE,
    remarks    text NOT NULL
);
CREATE TABLE calls (
    id              serial PRIMARY KEY,
    companyno       int NOT NULL REFERENCES company ON DELETE CASCADE,
    partyid         int NOT NULL REFERENCES accounts ON DELETE CASCADE,
    calldate        date NOT NULL,
    reminderdate    date NOT NULL,
    remarks         text,
    extra_remarks   text,
    promisebill     numeric(14,2) NOT NULL DEFAULT 0,
    promisefreight  numeric(14,2) NOT NULL DEFAULT 0,
    username        text
);

-- WhatsApp ---------------------------------------------------------------------
CREATE TABLE wtemplates (
    id         serial PRIMARY KEY,
    companyno  int NOT NULL REFERENCES company ON DELETE CASCADE,
    pagecode   text NOT NULL,      -- RM, RD, R, RF, RA, AL, IP, CR, FU
    name       text NOT NULL,
    message    text NOT NULL
);
-- Messages queued for the desktop WhatsApp sender (EXE mode).
CREATE TABLE wa_outbox (
    id         serial PRIMARY KEY,
    companyno  int NOT NULL REFERENCES company ON DELETE CASCADE,
    mobile     text NOT NULL,
    message    text NOT NULL,
    attachment text,
    attachmentdata bytea,
    created    timestamp NOT NULL DEFAULT now(),
    sent       boolean NOT NULL DEFAULT false
);

-- Settings of the whole site, by name (DataPath: the data folder path).
CREATE TABLE site_settings (
    name   text PRIMARY KEY,
    value  text
);
