-- Demo company for SAMPLE.VDB5: run after Repair.sql. A few invented rows in each master table.
BEGIN;
UPDATE SYSVALUE SET Company = 'SAMPLE TRUCK REPAIR', Addr1 = '100 MAIN STREET', City = 'SPRINGFIELD',
  Province = 'SK', PostalCode = 'S0A 0A0', Phone = '3065550100', EMail = 'office@example.com',
  GstNo = '123456789RT0001', PstRate = 0.06, OldPstRate = 0.06, Terms = 'NET 30 DAYS';

INSERT INTO PAYTYPE (PayType, REQNUMBER) VALUES ('CASH', 0), ('CHEQUE', 1), ('VISA', 1), ('MASTERCARD', 1), ('DEBIT', 0);

INSERT INTO GCODE (GlCode, Descript) VALUES ('4000', 'SHOP SALES'), ('4100', 'FLEET SALES'), ('4200', 'WARRANTY WORK');

INSERT INTO PARTCAT (CATCODE, CatDesc) VALUES ('BRAKES', 'BRAKE PARTS'), ('FILTERS', 'FILTERS'), ('ELECTRIC', 'ELECTRICAL');

INSERT INTO APTYPE (ApCode, Descript, ChgDate, UserId) VALUES ('PARTS', 'PARTS PURCHASES', '2024-01-02 00:00:00', 'ADMINSYS'),
  ('RENT', 'SHOP RENT', '2024-01-02 00:00:00', 'ADMINSYS'), ('UTILITIES', 'POWER AND HEAT', '2024-01-02 00:00:00', 'ADMINSYS');

INSERT INTO CUSTOMER (CUST_ID, CustNum, Company, Contact, Addr1, City, Province, PostalCode, Phone, CellNo, EMail,
  Active, Balance, FleetCust, FLEETGST, FLEETPST, SetPrice)
VALUES ('ACME', 1, 'ACME HAULING LTD', 'PAT LEE', '12 DEPOT ROAD', 'SPRINGFIELD', 'SK', 'S0A 0A1', '3065550111', '3065550112', 'pat@example.com', 1, 0, 1, 0, 0, 'PRICE 2'),
  ('BAKER', 2, 'BAKER FARMS', 'SAM BAKER', 'RR 2', 'SHELBYVILLE', 'SK', 'S0A 0A2', '3065550122', '', 'sam@example.com', 1, 0, 0, 0, 0, 'PRICE 1'),
  ('CASH', 3, 'CASH SALE', '', '', '', 'SK', '', '', '', '', 1, 0, 0, 0, 0, 'PRICE 1'),
  ('DELTA', 4, 'DELTA FREIGHT INC', 'JO SMITH', '400 RAIL AVE', 'CAPITAL CITY', 'SK', 'S0A 0A3', '3065550144', '', 'jo@example.com', 1, 0, 1, 0, 0, 'PRICE 3');

INSERT INTO TRUCK (TRUCKID, Cust_Id, UnitNo, PlateNo, Veh_Id, Make, Model, ModelYear, Mileage, KmMp, SixId, RegNo, ChgDate, UserId)
VALUES (1, 'ACME', 'UNIT 1', 'ABC123', '1FUJA6CV12LJ00001', 'FREIGHTLINER', 'CASCADIA', 2018, 412000, 'KM', 'J00001', 'R1001', '2024-01-02 00:00:00', 'ADMINSYS'),
  (2, 'ACME', 'UNIT 2', 'ABC124', '1XKAD49X02J000002', 'KENWORTH', 'T680', 2020, 255000, 'KM', '000002', 'R1002', '2024-01-02 00:00:00', 'ADMINSYS'),
  (3, 'BAKER', 'PICKUP', 'FRM777', '1FTFW1E50KFA00003', 'FORD', 'F-150', 2019, 98000, 'KM', 'A00003', 'R1003', '2024-01-02 00:00:00', 'ADMINSYS'),
  (4, 'DELTA', 'D-10', 'DLT010', '3AKJHHDR5KS000004', 'INTERNATIONAL', 'LT', 2021, 180000, 'KM', '000004', 'R1004', '2024-01-02 00:00:00', 'ADMINSYS');

INSERT INTO VENDOR (VENDOR, Name, Contact, Addr1, City, Province, PostalCode, Phone, EMail)
VALUES ('PARTSRUS', 'PARTS SUPPLY CO', 'LEE WONG', '5 INDUSTRIAL DR', 'CAPITAL CITY', 'SK', 'S0A 0B1', '3065550200', 'sales@example.com'),
  ('FILTERCO', 'FILTER WHOLESALE', 'ANA DIAZ', '77 WAREHOUSE RD', 'CAPITAL CITY', 'SK', 'S0A 0B2', '3065550211', 'orders@example.com'),
  ('TOWING', 'CITY TOWING', 'RAY KIM', '9 YARD ST', 'SPRINGFIELD', 'SK', 'S0A 0B3', '3065550222', 'tow@example.com');

INSERT INTO PARTS (PARTNO, PartId, Descript, CatCode, Vendor, Make, Unit, Location, BarCode, FactPartNo, Cost, Price, Price2, Price3, FleetPrice,
  Qty, InitQty, QtyIn, QtyOut, ReOrder, ReOrdQty, ACTIVE, ChgGst, ChgPst, ChgOtherTax1, ChgOtherTax2, CorePart, OVERRIDETAX)
VALUES ('BP-100', 1, 'BRAKE PAD SET FRONT', 'BRAKES', 'PARTSRUS', 'ANY', 'SET', 'A1', '100000000001', 'F-BP100', 45, 89.95, 84.95, 79.95, 80, 12, 12, 0, 0, 1, 4, 1, 1, 1, 0, 0, 0, 0),
  ('BD-200', 2, 'BRAKE DRUM 16.5 IN', 'BRAKES', 'PARTSRUS', 'ANY', 'EA', 'A2', '100000000002', 'F-BD200', 120, 219.00, 209.00, 199.00, 200, 4, 4, 0, 0, 1, 2, 1, 1, 1, 0, 0, 1, 0),
  ('OF-10', 3, 'OIL FILTER', 'FILTERS', 'FILTERCO', 'ANY', 'EA', 'B1', '100000000003', 'F-OF10', 8.50, 19.95, 18.95, 17.95, 17, 30, 30, 0, 0, 1, 10, 1, 1, 1, 0, 0, 0, 0),
  ('AF-20', 4, 'AIR FILTER', 'FILTERS', 'FILTERCO', 'ANY', 'EA', 'B2', '100000000004', 'F-AF20', 22, 49.95, 46.95, 44.95, 45, 10, 10, 0, 0, 1, 4, 1, 1, 1, 0, 0, 0, 0),
  ('BAT-31', 5, 'BATTERY GROUP 31', 'ELECTRIC', 'PARTSRUS', 'ANY', 'EA', 'C1', '100000000005', 'F-BAT31', 110, 199.95, 189.95, 179.95, 180, 6, 6, 0, 0, 1, 2, 1, 1, 1, 0, 0, 1, 0);

INSERT INTO LABOUR (LABNO, Descript, Price, OVERRIDETAX)
VALUES ('SHOP', 'SHOP LABOUR PER HOUR', 120, 0), ('DIAG', 'DIAGNOSTIC PER HOUR', 140, 0),
  ('BRAKE', 'BRAKE JOB PER AXLE', 240, 0), ('OIL', 'OIL CHANGE', 60, 0);

INSERT INTO LABPART (LABPARTID, LABNO, PartNo, Qty, PriceIncluded) VALUES (1, 'OIL', 'OF-10', 1, 0), (2, 'BRAKE', 'BP-100', 1, 0);

INSERT INTO STAFF (ID, FirstName, LastName, Position, Addr1, City, Province, PostalCode, Country, Phone, EMail, HourRate, Salary, Active, StartDate, ChgDate, UserId)
VALUES ('MECH1', 'CHRIS', 'TAYLOR', 'MECHANIC', '3 ELM ST', 'SPRINGFIELD', 'SK', 'S0A 0C1', 'CANADA', '3065550301', 'chris@example.com', 38, 0, 1, '2020-03-01 00:00:00', '2024-01-02 00:00:00', 'ADMINSYS'),
  ('MECH2', 'ALEX', 'MORGAN', 'MECHANIC', '8 OAK ST', 'SPRINGFIELD', 'SK', 'S0A 0C2', 'CANADA', '3065550302', 'alex@example.com', 34, 0, 1, '2022-06-15 00:00:00', '2024-01-02 00:00:00', 'ADMINSYS'),
  ('OFFICE', 'DANA', 'REED', 'SERVICE WRITER', '21 PINE ST', 'SPRINGFIELD', 'SK', 'S0A 0C3', 'CANADA', '3065550303', 'dana@example.com', 0, 52000, 1, '2019-01-07 00:00:00', '2024-01-02 00:00:00', 'ADMINSYS');

INSERT INTO TXTMSG (TXTMSGCODE, TextMessage) VALUES ('READY', 'Your vehicle is ready for pick up.'), ('SERVICE', 'Your vehicle is due for service. Please call to book.');
COMMIT;
