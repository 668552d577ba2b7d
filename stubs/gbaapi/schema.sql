-- Stand-in schema for a company database of the accounting system: only the tables and columns
-- that the program's SQL and the stand-in's objects name. Bit columns hold 0 and 1.
CREATE TABLE g_system (descr TEXT, value TEXT);
CREATE TABLE g_contac (contid INTEGER PRIMARY KEY, custid TEXT COLLATE NOCASE, name TEXT COLLATE NOCASE,
  cont INTEGER DEFAULT 1, street TEXT, zipcode TEXT, city TEXT, cpersfirstname TEXT, cperslastname TEXT);
CREATE TABLE g_proj (projid INTEGER PRIMARY KEY, task_name TEXT COLLATE NOCASE);
CREATE TABLE g_projlnk (contid INTEGER, projid INTEGER);
CREATE TABLE g_emp (empid INTEGER PRIMARY KEY, firstname TEXT COLLATE NOCASE, empid2 TEXT COLLATE NOCASE);
CREATE TABLE g_order (linkid INTEGER PRIMARY KEY, orderid INTEGER, contid INTEGER, contname TEXT,
  reference TEXT, statusid INTEGER, emp INTEGER, data14 INTEGER);
CREATE TABLE g_orderl (pk_orderlid INTEGER PRIMARY KEY, linkid INTEGER, linenumber INTEGER, fk_product INTEGER,
  orderqty NUMERIC, qtydeliv NUMERIC, storelinkid INTEGER, prodprice NUMERIC, prodcost NUMERIC, prodinprice NUMERIC,
  curr_price NUMERIC, curr_discount NUMERIC, curr_vat NUMERIC, curr_sum NUMERIC, sum_b NUMERIC, prodmemo TEXT);
CREATE TABLE g_prod (pk_prodid INTEGER PRIMARY KEY, prodid TEXT COLLATE NOCASE, [desc] TEXT COLLATE NOCASE,
  note TEXT, salenote TEXT, technote TEXT, prodnote TEXT, weight NUMERIC, volume NUMERIC, quantity NUMERIC,
  packunit INTEGER DEFAULT 0, data121 INTEGER DEFAULT 0, fk_parent INTEGER DEFAULT 0, data21 INTEGER DEFAULT 0,
  data21b INTEGER DEFAULT 0, eancode TEXT COLLATE NOCASE, communityprodid TEXT COLLATE NOCASE,
  useserial INTEGER DEFAULT 0, uselot INTEGER DEFAULT 0, usestore INTEGER DEFAULT 1, inactive INTEGER DEFAULT 0,
  defstoreid INTEGER DEFAULT 0, webpicid INTEGER, timestamp TEXT);
CREATE TABLE g_clisys (id INTEGER, nr INTEGER, descr TEXT);
CREATE TABLE g_prodgroup (pk_id INTEGER PRIMARY KEY, parentid INTEGER, description TEXT COLLATE NOCASE);
CREATE TABLE g_store (pk_storeid INTEGER PRIMARY KEY, description TEXT COLLATE NOCASE);
CREATE TABLE g_storelink (pk_linkid INTEGER PRIMARY KEY, fk_product INTEGER, fk_store INTEGER, fk_location INTEGER,
  storename TEXT COLLATE NOCASE, locname TEXT COLLATE NOCASE, stock NUMERIC DEFAULT 0, fromvendor NUMERIC DEFAULT 0,
  tocustomers NUMERIC DEFAULT 0, inactive INTEGER DEFAULT 0);
CREATE TABLE g_price (fk_product INTEGER, pricein NUMERIC, priceout NUMERIC, pricecost NUMERIC, profit NUMERIC,
  cost NUMERIC, recout NUMERIC, recprofit NUMERIC, price_to TEXT);
CREATE TABLE g_purc (pk_purcid INTEGER PRIMARY KEY, purchaseid TEXT COLLATE NOCASE, cvendname TEXT);
CREATE TABLE g_purcl (pk_purclid INTEGER PRIMARY KEY, fk_purc INTEGER, fk_prod INTEGER, fqty NUMERIC,
  ycurr_n NUMERIC, ycurr_inprice NUMERIC, ysum_n NUMERIC, fk_storelink INTEGER);
CREATE TABLE g_storemin (fk_purcline INTEGER, fk_minfo INTEGER);
CREATE TABLE g_storeitem (fk_minfoin INTEGER, resbatchid TEXT, lotid TEXT, serialnr TEXT);
