-- Fineaccounts.mdb: the master database in the program folder (Companys, Serial) and the blank
-- company database that each company folder gets a copy of. One schema serves both.
-- Made by the build with the sqlite3 CLI (Data.targets); read through the Access ODBC driver
-- stand-in. Types follow the code: numbers joined unquoted are INTEGER/DOUBLE, dates DATETIME
-- (text 'YYYY-MM-DD HH:MM:SS.fff', as a bound DateTime is stored), Yes/No INTEGER -1/0, text
-- compared case-insensitively as Access does. Column order matters where the code inserts
-- without a column list (Serial, Set_Col_Width, Barcode_Setting).

-- Master tables
CREATE TABLE Companys (
    S_no INTEGER,
    Company_ID TEXT COLLATE NOCASE,
    Company_Name TEXT COLLATE NOCASE,
    Folder_Name TEXT COLLATE NOCASE
);

-- insert into Serial values('30', #date#) / values(?, ?)
CREATE TABLE Serial (
    Serial TEXT COLLATE NOCASE,
    "Date" DATETIME
);

-- Company
CREATE TABLE Company_Creation (
    S_No INTEGER,
    Company_Name TEXT COLLATE NOCASE,
    Company_ID TEXT COLLATE NOCASE,
    Street TEXT COLLATE NOCASE,
    Street2 TEXT COLLATE NOCASE,
    City TEXT COLLATE NOCASE,
    State TEXT COLLATE NOCASE,
    Zip_Code TEXT COLLATE NOCASE,
    Country TEXT COLLATE NOCASE,
    Phone TEXT COLLATE NOCASE,
    Fax TEXT COLLATE NOCASE,
    E_Mail TEXT COLLATE NOCASE,
    Web_Site TEXT COLLATE NOCASE,
    Fine_Year DATETIME,
    Fine_To DATETIME,
    Book_From DATETIME,
    Book_To DATETIME,
    Business_Type TEXT COLLATE NOCASE,
    Annual_Revenue TEXT COLLATE NOCASE
);

CREATE TABLE Company_Contact_Person (
    S_No INTEGER,
    Person_Name TEXT COLLATE NOCASE,
    Street TEXT COLLATE NOCASE,
    City TEXT COLLATE NOCASE,
    State TEXT COLLATE NOCASE,
    Country TEXT COLLATE NOCASE,
    Phone TEXT COLLATE NOCASE,
    Zip_Code TEXT COLLATE NOCASE,
    E_Mail TEXT COLLATE NOCASE,
    Fax TEXT COLLATE NOCASE,
    Web_Site TEXT COLLATE NOCASE,
    Role TEXT COLLATE NOCASE
);

CREATE TABLE "Current_Date" (
    S_no INTEGER,
    "Current_Date" DATETIME
);

CREATE TABLE Freeze_Date (
    S_no INTEGER,
    From_Date DATETIME,
    To_Date DATETIME
);

-- Users
CREATE TABLE User_Creation (
    S_no INTEGER,
    User_Name TEXT COLLATE NOCASE,
    User_ID TEXT COLLATE NOCASE,
    User_Password TEXT,
    Description TEXT COLLATE NOCASE,
    User_Type TEXT COLLATE NOCASE
);

CREATE TABLE User_Permission (
    S_no INTEGER,
    User_ID TEXT COLLATE NOCASE,
    User_Name TEXT COLLATE NOCASE,
    Operation TEXT COLLATE NOCASE,
    Permission TEXT COLLATE NOCASE
);

-- Settings
-- insert into Set_Col_width values(1, grid, form, widths)
CREATE TABLE Set_Col_Width (
    S_no INTEGER,
    Grid_Name TEXT COLLATE NOCASE,
    Form_Name TEXT COLLATE NOCASE,
    Value TEXT COLLATE NOCASE
);

-- INSERT INTO BarCODE_sETTING VALUES(1, font, hidecaption, hidevalue, back, fore, start, stop, size, enabled)
CREATE TABLE Barcode_Setting (
    S_No INTEGER,
    Fontname TEXT COLLATE NOCASE,
    HideCaption INTEGER,
    HideValue INTEGER,
    BackColor TEXT COLLATE NOCASE,
    ForeColor TEXT COLLATE NOCASE,
    StartChar TEXT COLLATE NOCASE,
    StopChar TEXT COLLATE NOCASE,
    Size DOUBLE,
    BarcodeSetting INTEGER
);

CREATE TABLE Form_Creation (
    S_no INTEGER,
    Form_Name TEXT COLLATE NOCASE,
    Area TEXT COLLATE NOCASE,
    Comments TEXT COLLATE NOCASE
);

CREATE TABLE Currency_Creation (
    S_No INTEGER,
    Currency_Name TEXT COLLATE NOCASE,
    Currency_Symbol TEXT COLLATE NOCASE,
    Abbreviation TEXT COLLATE NOCASE,
    Sub_Currency TEXT COLLATE NOCASE,
    Decimal_Place INTEGER,
    Comments TEXT COLLATE NOCASE
);

CREATE TABLE Currency_Relation (
    S_no INTEGER,
    Currency1 TEXT COLLATE NOCASE,
    Rate DOUBLE,
    Currency2 TEXT COLLATE NOCASE
);

CREATE TABLE Voucher_Creation (
    S_no INTEGER,
    Voucher_Name TEXT COLLATE NOCASE,
    Voucher_Type TEXT COLLATE NOCASE,
    Voucher_Numbering TEXT COLLATE NOCASE,
    Comments TEXT COLLATE NOCASE,
    Prefix TEXT COLLATE NOCASE,
    Postfix TEXT COLLATE NOCASE,
    Start_From INTEGER
);

CREATE TABLE Serial_Creation (
    S_no INTEGER,
    Serial_Name TEXT COLLATE NOCASE,
    Voucher_Name TEXT COLLATE NOCASE,
    Prefix TEXT COLLATE NOCASE,
    Start_From INTEGER,
    Postfix TEXT COLLATE NOCASE,
    Comments TEXT COLLATE NOCASE
);

CREATE TABLE Tax_Type (
    S_no INTEGER,
    Tax_Name TEXT COLLATE NOCASE,
    Tax_Type TEXT COLLATE NOCASE
);

CREATE TABLE Bill_Sundry_Master (
    S_no INTEGER,
    Sundry_Name TEXT COLLATE NOCASE,
    Default_Value DOUBLE,
    Nature TEXT COLLATE NOCASE,
    Amount_Type TEXT COLLATE NOCASE,
    Percentage DOUBLE,
    Comments TEXT COLLATE NOCASE,
    Amt_Type TEXT COLLATE NOCASE,
    Group_Name TEXT COLLATE NOCASE,
    Super_Group TEXT COLLATE NOCASE
);

-- Accounts
CREATE TABLE Account_Group_Master (
    S_no INTEGER,
    Group_Name TEXT COLLATE NOCASE,
    Account_Type TEXT COLLATE NOCASE,
    Comments TEXT COLLATE NOCASE,
    "Primary" TEXT COLLATE NOCASE,
    Under INTEGER,
    Superid INTEGER
);

CREATE TABLE Account_Creation (
    S_no INTEGER,
    Account_Group TEXT COLLATE NOCASE,
    Account_Name TEXT COLLATE NOCASE,
    Account_No TEXT COLLATE NOCASE,
    E_Mail TEXT COLLATE NOCASE,
    Billing_Address TEXT COLLATE NOCASE,
    Shiping_Address TEXT COLLATE NOCASE,
    Phone TEXT COLLATE NOCASE,
    Fax TEXT COLLATE NOCASE,
    Dated DATETIME,
    Status TEXT COLLATE NOCASE,
    Opening_Balance DOUBLE,
    Credit_Limit DOUBLE,
    Comments TEXT COLLATE NOCASE,
    Super_Group TEXT COLLATE NOCASE,
    Nature TEXT COLLATE NOCASE,
    Closing_Balance DOUBLE,
    Under TEXT COLLATE NOCASE,
    Cnature TEXT COLLATE NOCASE
);

CREATE TABLE Summery_Record (
    ID INTEGER,
    Dated DATETIME,
    Party_Code TEXT COLLATE NOCASE,
    Party_Name TEXT COLLATE NOCASE,
    Sale_Type TEXT COLLATE NOCASE,
    Bill_No TEXT COLLATE NOCASE,
    Transaction_Type TEXT COLLATE NOCASE,
    Amount DOUBLE,
    Account_Group TEXT COLLATE NOCASE,
    Super_Group TEXT COLLATE NOCASE,
    Under TEXT COLLATE NOCASE,
    Narration TEXT COLLATE NOCASE
);

CREATE TABLE Summery_Saving (
    S_No INTEGER,
    ID INTEGER,
    Dated DATETIME,
    Account_No TEXT COLLATE NOCASE,
    Account_Name TEXT COLLATE NOCASE,
    Voucher_No TEXT COLLATE NOCASE,
    Sale_Type TEXT COLLATE NOCASE,
    Account_Head TEXT COLLATE NOCASE,
    Transaction_Type TEXT COLLATE NOCASE,
    Debit DOUBLE,
    Credit DOUBLE,
    Narration TEXT COLLATE NOCASE,
    Super_Group TEXT COLLATE NOCASE
);

CREATE TABLE Closing_Stock (
    S_No INTEGER,
    Month TEXT COLLATE NOCASE,
    Amount DOUBLE,
    Nature TEXT COLLATE NOCASE,
    Serial TEXT COLLATE NOCASE,
    Acname TEXT COLLATE NOCASE,
    Acgroup TEXT COLLATE NOCASE,
    Super_Group TEXT COLLATE NOCASE,
    Under TEXT COLLATE NOCASE
);

-- Account vouchers: receipt (Bank), cash, credit note, debit note, journal, payment
CREATE TABLE Bank_Master (
    S_no INTEGER,
    Voucher_No INTEGER,
    Voucher_Type TEXT COLLATE NOCASE,
    Delivery_Date DATETIME,
    Total_Qty DOUBLE,
    Total_Amount DOUBLE,
    Narration TEXT COLLATE NOCASE,
    GTotal DOUBLE,
    Currency TEXT COLLATE NOCASE,
    Rate DOUBLE
);

CREATE TABLE Bank_Details (
    S_no INTEGER,
    Nature TEXT COLLATE NOCASE,
    Account_No TEXT COLLATE NOCASE,
    Account_Name TEXT COLLATE NOCASE,
    Debit DOUBLE,
    Credit DOUBLE,
    Narration TEXT COLLATE NOCASE
);

CREATE TABLE Cash_Master (
    S_no INTEGER,
    Voucher_No INTEGER,
    Voucher_Type TEXT COLLATE NOCASE,
    Delivery_Date DATETIME,
    Total_Qty DOUBLE,
    Total_Amount DOUBLE,
    Narration TEXT COLLATE NOCASE,
    GTotal DOUBLE,
    Currency TEXT COLLATE NOCASE,
    Rate DOUBLE
);

CREATE TABLE Cash_Details (
    S_no INTEGER,
    Nature TEXT COLLATE NOCASE,
    Account_No TEXT COLLATE NOCASE,
    Account_Name TEXT COLLATE NOCASE,
    Debit DOUBLE,
    Credit DOUBLE,
    Narration TEXT COLLATE NOCASE
);

CREATE TABLE Credit_Master (
    S_no INTEGER,
    Voucher_No INTEGER,
    Voucher_Type TEXT COLLATE NOCASE,
    Delivery_Date DATETIME,
    Total_Qty DOUBLE,
    Total_Amount DOUBLE,
    Narration TEXT COLLATE NOCASE,
    GTotal DOUBLE,
    Currency TEXT COLLATE NOCASE,
    Rate DOUBLE
);

CREATE TABLE Credit_Details (
    S_no INTEGER,
    Nature TEXT COLLATE NOCASE,
    Account_No TEXT COLLATE NOCASE,
    Account_Name TEXT COLLATE NOCASE,
    Debit DOUBLE,
    Credit DOUBLE,
    Narration TEXT COLLATE NOCASE
);

CREATE TABLE Debit_Master (
    S_no INTEGER,
    Voucher_No INTEGER,
    Voucher_Type TEXT COLLATE NOCASE,
    Delivery_Date DATETIME,
    Total_Qty DOUBLE,
    Total_Amount DOUBLE,
    Narration TEXT COLLATE NOCASE,
    GTotal DOUBLE,
    Currency TEXT COLLATE NOCASE,
    Rate DOUBLE
);

CREATE TABLE Debit_Details (
    S_no INTEGER,
    Nature TEXT COLLATE NOCASE,
    Account_No TEXT COLLATE NOCASE,
    Account_Name TEXT COLLATE NOCASE,
    Debit DOUBLE,
    Credit DOUBLE,
    Narration TEXT COLLATE NOCASE
);

CREATE TABLE Journal_Master (
    S_no INTEGER,
    Voucher_No INTEGER,
    Voucher_Type TEXT COLLATE NOCASE,
    Delivery_Date DATETIME,
    Total_Qty DOUBLE,
    Total_Amount DOUBLE,
    Narration TEXT COLLATE NOCASE,
    GTotal DOUBLE,
    Currency TEXT COLLATE NOCASE,
    Rate DOUBLE
);

CREATE TABLE Journal_Details (
    S_no INTEGER,
    Nature TEXT COLLATE NOCASE,
    Account_No TEXT COLLATE NOCASE,
    Account_Name TEXT COLLATE NOCASE,
    Debit DOUBLE,
    Credit DOUBLE,
    Narration TEXT COLLATE NOCASE
);

CREATE TABLE Payment_Voucher_Master (
    S_no INTEGER,
    Voucher_No INTEGER,
    Voucher_Type TEXT COLLATE NOCASE,
    Delivery_Date DATETIME,
    Total_Qty DOUBLE,
    Total_Amount DOUBLE,
    Narration TEXT COLLATE NOCASE,
    GTotal DOUBLE
);

CREATE TABLE Payment_Details (
    S_no INTEGER,
    Nature TEXT COLLATE NOCASE,
    Account_No TEXT COLLATE NOCASE,
    Account_Name TEXT COLLATE NOCASE,
    Debit DOUBLE,
    Credit DOUBLE,
    Narration TEXT COLLATE NOCASE
);

-- Inventory masters
CREATE TABLE Unit_Creation (
    S_no INTEGER,
    Unit_Name TEXT COLLATE NOCASE,
    Unit_Symbol TEXT COLLATE NOCASE,
    Decimal_Place INTEGER,
    Unit_Type TEXT COLLATE NOCASE,
    Super_Unit TEXT COLLATE NOCASE,
    Per_Unit DOUBLE,
    Description TEXT COLLATE NOCASE
);

CREATE TABLE Item_Group_Creation (
    S_no INTEGER,
    Item_Group TEXT COLLATE NOCASE,
    Nature TEXT COLLATE NOCASE,
    Under TEXT COLLATE NOCASE,
    Comments TEXT COLLATE NOCASE
);

CREATE TABLE Item_Creation (
    S_no INTEGER,
    Item_Code TEXT COLLATE NOCASE,
    Item_Name TEXT COLLATE NOCASE,
    Item_Group TEXT COLLATE NOCASE,
    Nature TEXT COLLATE NOCASE,
    Unit TEXT COLLATE NOCASE,
    Sale_Price DOUBLE,
    Pur_Price DOUBLE,
    MRP_Price DOUBLE,
    Self_Price DOUBLE,
    Comments TEXT COLLATE NOCASE,
    Currency TEXT COLLATE NOCASE,
    BarFont TEXT COLLATE NOCASE,
    Barcode_Caption TEXT COLLATE NOCASE,
    Barcode_Value TEXT COLLATE NOCASE,
    StartChar TEXT COLLATE NOCASE,
    StopChar TEXT COLLATE NOCASE
);

CREATE TABLE Store_Group_Creation (
    S_No INTEGER,
    Store_Group TEXT COLLATE NOCASE,
    Nature TEXT COLLATE NOCASE,
    Under TEXT COLLATE NOCASE,
    Comments TEXT COLLATE NOCASE
);

CREATE TABLE Store_Creation (
    S_No INTEGER,
    Store_Name TEXT COLLATE NOCASE,
    Group_Name TEXT COLLATE NOCASE,
    Account TEXT COLLATE NOCASE,
    Comments TEXT COLLATE NOCASE
);

CREATE TABLE Stock_Record (
    S_No INTEGER,
    Store_Name TEXT COLLATE NOCASE,
    Dated DATETIME,
    Item_Code TEXT COLLATE NOCASE,
    Item_Description TEXT COLLATE NOCASE,
    Qty DOUBLE,
    Rate DOUBLE,
    Amount DOUBLE,
    "Transaction" TEXT COLLATE NOCASE
);

CREATE TABLE Stock_Transfer (
    S_no INTEGER,
    Dated DATETIME,
    Voucher_No TEXT COLLATE NOCASE,
    Item_Code TEXT COLLATE NOCASE,
    Item_Description TEXT COLLATE NOCASE,
    Amount DOUBLE,
    Store_Name TEXT COLLATE NOCASE,
    Narration TEXT COLLATE NOCASE
);

-- Inventory vouchers
CREATE TABLE Sale_Order_Master (
    S_no INTEGER,
    Customer_Code TEXT COLLATE NOCASE,
    Customer_Name TEXT COLLATE NOCASE,
    Address TEXT COLLATE NOCASE,
    Voucher_Type TEXT COLLATE NOCASE,
    Voucher_No INTEGER,
    Delivery_Date DATETIME,
    Expiration_Date DATETIME,
    Total_Qty DOUBLE,
    Total_Amount DOUBLE,
    Shipping_Charge DOUBLE,
    Grand_Total DOUBLE,
    Memo TEXT COLLATE NOCASE,
    Sale_Type TEXT COLLATE NOCASE,
    Store_Name TEXT COLLATE NOCASE,
    Fontname TEXT COLLATE NOCASE,
    Forcol TEXT COLLATE NOCASE,
    Bakcol TEXT COLLATE NOCASE,
    Currency TEXT COLLATE NOCASE,
    Rate DOUBLE,
    Status TEXT COLLATE NOCASE
);

CREATE TABLE Sale_Order_Details (
    S_no INTEGER,
    Item_Code TEXT COLLATE NOCASE,
    Item_Name TEXT COLLATE NOCASE,
    Qty DOUBLE,
    Rate DOUBLE,
    Amount DOUBLE
);

CREATE TABLE Sale_Tax_Details (
    S_no INTEGER,
    Tax_Name TEXT COLLATE NOCASE,
    Rate DOUBLE,
    Percentage TEXT COLLATE NOCASE,
    Nature TEXT COLLATE NOCASE,
    Amt DOUBLE,
    ByRate DOUBLE
);

CREATE TABLE Sales_Master (
    S_no INTEGER,
    Customer_Code TEXT COLLATE NOCASE,
    Customer_Name TEXT COLLATE NOCASE,
    Address TEXT COLLATE NOCASE,
    Voucher_Type TEXT COLLATE NOCASE,
    Voucher_No INTEGER,
    Delivery_Date DATETIME,
    Expiration_Date DATETIME,
    Total_Qty DOUBLE,
    Total_Amount DOUBLE,
    Shipping_Charge DOUBLE,
    Grand_Total DOUBLE,
    Memo TEXT COLLATE NOCASE,
    Sale_Type TEXT COLLATE NOCASE,
    Store_Name TEXT COLLATE NOCASE,
    Fontname TEXT COLLATE NOCASE,
    Forcol TEXT COLLATE NOCASE,
    Bakcol TEXT COLLATE NOCASE,
    Currency TEXT COLLATE NOCASE,
    Rate DOUBLE
);

CREATE TABLE Sales_Details (
    S_no INTEGER,
    Item_Code TEXT COLLATE NOCASE,
    Item_Name TEXT COLLATE NOCASE,
    Qty DOUBLE,
    Rate DOUBLE,
    Amount DOUBLE
);

CREATE TABLE Sales_Register_Tax_Details (
    S_no INTEGER,
    Tax_Name TEXT COLLATE NOCASE,
    Rate DOUBLE,
    Percentage TEXT COLLATE NOCASE,
    Nature TEXT COLLATE NOCASE,
    Amt DOUBLE,
    ByRate DOUBLE
);

CREATE TABLE Sales_Return_Master (
    S_no INTEGER,
    Customer_Code TEXT COLLATE NOCASE,
    Customer_Name TEXT COLLATE NOCASE,
    Address TEXT COLLATE NOCASE,
    Voucher_Type TEXT COLLATE NOCASE,
    Voucher_No INTEGER,
    Delivery_Date DATETIME,
    Expiration_Date DATETIME,
    Total_Qty DOUBLE,
    Total_Amount DOUBLE,
    Shipping_Charge DOUBLE,
    Grand_Total DOUBLE,
    Memo TEXT COLLATE NOCASE,
    Sale_Type TEXT COLLATE NOCASE,
    Store_Name TEXT COLLATE NOCASE,
    Fontname TEXT COLLATE NOCASE,
    Forcol TEXT COLLATE NOCASE,
    Bakcol TEXT COLLATE NOCASE,
    Currency TEXT COLLATE NOCASE,
    Rate DOUBLE
);

CREATE TABLE Sales_Return_Details (
    S_no INTEGER,
    Item_Code TEXT COLLATE NOCASE,
    Item_Name TEXT COLLATE NOCASE,
    Qty DOUBLE,
    Rate DOUBLE,
    Amount DOUBLE
);

CREATE TABLE Sales_Return_Tax_Detail (
    S_no INTEGER,
    Tax_Name TEXT COLLATE NOCASE,
    Rate DOUBLE,
    Percentage TEXT COLLATE NOCASE,
    Nature TEXT COLLATE NOCASE,
    Amt DOUBLE,
    ByRate DOUBLE
);

CREATE TABLE Purchase_Order_Master (
    S_no INTEGER,
    Customer_Code TEXT COLLATE NOCASE,
    Customer_Name TEXT COLLATE NOCASE,
    Address TEXT COLLATE NOCASE,
    Voucher_Type TEXT COLLATE NOCASE,
    Voucher_No INTEGER,
    Delivery_Date DATETIME,
    Expiration_Date DATETIME,
    Total_Qty DOUBLE,
    Total_Amount DOUBLE,
    Shipping_Charge DOUBLE,
    Grand_Total DOUBLE,
    Memo TEXT COLLATE NOCASE,
    Sale_Type TEXT COLLATE NOCASE,
    Store_Name TEXT COLLATE NOCASE,
    Fontname TEXT COLLATE NOCASE,
    Forcol TEXT COLLATE NOCASE,
    Bakcol TEXT COLLATE NOCASE,
    Currency TEXT COLLATE NOCASE,
    Rate DOUBLE,
    Status TEXT COLLATE NOCASE
);

CREATE TABLE Purchase_Order_Details (
    S_no INTEGER,
    Item_Code TEXT COLLATE NOCASE,
    Item_Name TEXT COLLATE NOCASE,
    Qty DOUBLE,
    Rate DOUBLE,
    Amount DOUBLE
);

CREATE TABLE Purchase_Tax_Details (
    S_no INTEGER,
    Tax_Name TEXT COLLATE NOCASE,
    Rate DOUBLE,
    Percentage TEXT COLLATE NOCASE,
    Nature TEXT COLLATE NOCASE,
    Amt DOUBLE,
    ByRate DOUBLE
);

CREATE TABLE Purchase_Master (
    S_no INTEGER,
    Customer_Code TEXT COLLATE NOCASE,
    Customer_Name TEXT COLLATE NOCASE,
    Address TEXT COLLATE NOCASE,
    Voucher_Type TEXT COLLATE NOCASE,
    Voucher_No INTEGER,
    Delivery_Date DATETIME,
    Expiration_Date DATETIME,
    Total_Qty DOUBLE,
    Total_Amount DOUBLE,
    Shipping_Charge DOUBLE,
    Grand_Total DOUBLE,
    Memo TEXT COLLATE NOCASE,
    Sale_Type TEXT COLLATE NOCASE,
    Store_Name TEXT COLLATE NOCASE,
    Fontname TEXT COLLATE NOCASE,
    Forcol TEXT COLLATE NOCASE,
    Bakcol TEXT COLLATE NOCASE,
    Currency TEXT COLLATE NOCASE,
    Rate DOUBLE
);

CREATE TABLE Purchase_Details (
    S_no INTEGER,
    Item_Code TEXT COLLATE NOCASE,
    Item_Name TEXT COLLATE NOCASE,
    Qty DOUBLE,
    Rate DOUBLE,
    Amount DOUBLE
);

CREATE TABLE Purchase_Tax (
    S_no INTEGER,
    Tax_Name TEXT COLLATE NOCASE,
    Rate DOUBLE,
    Percentage TEXT COLLATE NOCASE,
    Nature TEXT COLLATE NOCASE,
    Amt DOUBLE,
    ByRate DOUBLE
);

CREATE TABLE Purchase_Return_Master (
    S_no INTEGER,
    Customer_Code TEXT COLLATE NOCASE,
    Customer_Name TEXT COLLATE NOCASE,
    Address TEXT COLLATE NOCASE,
    Voucher_Type TEXT COLLATE NOCASE,
    Voucher_No INTEGER,
    Delivery_Date DATETIME,
    Expiration_Date DATETIME,
    Total_Qty DOUBLE,
    Total_Amount DOUBLE,
    Shipping_Charge DOUBLE,
    Grand_Total DOUBLE,
    Memo TEXT COLLATE NOCASE,
    Sale_Type TEXT COLLATE NOCASE,
    Store_Name TEXT COLLATE NOCASE,
    Fontname TEXT COLLATE NOCASE,
    Forcol TEXT COLLATE NOCASE,
    Bakcol TEXT COLLATE NOCASE,
    Currency TEXT COLLATE NOCASE,
    Rate DOUBLE
);

CREATE TABLE Purchase_Return_Details (
    S_no INTEGER,
    Item_Code TEXT COLLATE NOCASE,
    Item_Name TEXT COLLATE NOCASE,
    Qty DOUBLE,
    Rate DOUBLE,
    Amount DOUBLE
);

CREATE TABLE Purchase_Return_Tax (
    S_no INTEGER,
    Tax_Name TEXT COLLATE NOCASE,
    Rate DOUBLE,
    Percentage TEXT COLLATE NOCASE,
    Nature TEXT COLLATE NOCASE,
    Amt DOUBLE,
    ByRate DOUBLE
);

-- Customer_Code: searched by Frm_Production.2.vb, written by no insert
CREATE TABLE Production_Master (
    S_no INTEGER,
    Store_Name TEXT COLLATE NOCASE,
    Customer_Name TEXT COLLATE NOCASE,
    Address TEXT COLLATE NOCASE,
    Voucher_Type TEXT COLLATE NOCASE,
    Voucher_No INTEGER,
    Dated DATETIME,
    Expiration_Date DATETIME,
    Total_Qty DOUBLE,
    Total_Amount DOUBLE,
    Shipping_Charge DOUBLE,
    Grand_Total DOUBLE,
    Memo TEXT COLLATE NOCASE,
    Sale_Type TEXT COLLATE NOCASE,
    Fontname TEXT COLLATE NOCASE,
    Forcol TEXT COLLATE NOCASE,
    Bakcol TEXT COLLATE NOCASE,
    Currency TEXT COLLATE NOCASE,
    Rate DOUBLE,
    Customer_Code TEXT COLLATE NOCASE
);

CREATE TABLE Production_Details (
    S_no INTEGER,
    Item_Code TEXT COLLATE NOCASE,
    Item_Name TEXT COLLATE NOCASE,
    Qty DOUBLE,
    Rate DOUBLE,
    Amount DOUBLE
);

CREATE TABLE Production_Consumed (
    S_no INTEGER,
    Item_Code TEXT COLLATE NOCASE,
    Item_Name TEXT COLLATE NOCASE,
    Qty DOUBLE,
    Rate DOUBLE,
    Amount DOUBLE,
    ID INTEGER
);

-- Customer_Code: searched by Frm_Stock_Transfer.3.vb, written by no insert
CREATE TABLE Stock_Transfer_Master (
    S_no INTEGER,
    Trans_From TEXT COLLATE NOCASE,
    Trans_To TEXT COLLATE NOCASE,
    Address TEXT COLLATE NOCASE,
    Voucher_Type TEXT COLLATE NOCASE,
    Voucher_No INTEGER,
    Delivery_Date DATETIME,
    Expiration_Date DATETIME,
    Total_Qty DOUBLE,
    Total_Amount DOUBLE,
    Shipping_Charge DOUBLE,
    Grand_Total DOUBLE,
    Memo TEXT COLLATE NOCASE,
    Sale_Type TEXT COLLATE NOCASE,
    Fontname TEXT COLLATE NOCASE,
    Forcol TEXT COLLATE NOCASE,
    Bakcol TEXT COLLATE NOCASE,
    Currency TEXT COLLATE NOCASE,
    Rate DOUBLE,
    Customer_Code TEXT COLLATE NOCASE
);

CREATE TABLE Stock_Transfer_Details (
    S_no INTEGER,
    Item_Code TEXT COLLATE NOCASE,
    Item_Name TEXT COLLATE NOCASE,
    Qty DOUBLE,
    Rate DOUBLE,
    Amount DOUBLE
);

CREATE TABLE Stock_Transfer_Tax_Detail (
    S_no INTEGER,
    Tax_Name TEXT COLLATE NOCASE,
    Rate DOUBLE,
    Percentage TEXT COLLATE NOCASE,
    Nature TEXT COLLATE NOCASE,
    Amt DOUBLE,
    ByRate DOUBLE
);

-- Customer_Code: searched by Frm_stock_in.3.vb, written by no insert
CREATE TABLE Stock_In_Master (
    S_no INTEGER,
    Receive_From TEXT COLLATE NOCASE,
    Receive_To TEXT COLLATE NOCASE,
    Address TEXT COLLATE NOCASE,
    Voucher_Type TEXT COLLATE NOCASE,
    Voucher_No INTEGER,
    Delivery_Date DATETIME,
    Expiration_Date DATETIME,
    Total_Qty DOUBLE,
    Total_Amount DOUBLE,
    Shipping_Charge DOUBLE,
    Grand_Total DOUBLE,
    Memo TEXT COLLATE NOCASE,
    Sale_Type TEXT COLLATE NOCASE,
    Fontname TEXT COLLATE NOCASE,
    Forcol TEXT COLLATE NOCASE,
    Bakcol TEXT COLLATE NOCASE,
    Currency TEXT COLLATE NOCASE,
    Rate DOUBLE,
    Customer_Code TEXT COLLATE NOCASE
);

CREATE TABLE Stock_In_Details (
    S_no INTEGER,
    Item_Code TEXT COLLATE NOCASE,
    Item_Name TEXT COLLATE NOCASE,
    Qty DOUBLE,
    Rate DOUBLE,
    Amount DOUBLE
);

CREATE TABLE Stock_In_Tax_Detail (
    S_no INTEGER,
    Tax_Name TEXT COLLATE NOCASE,
    Rate DOUBLE,
    Percentage TEXT COLLATE NOCASE,
    Nature TEXT COLLATE NOCASE,
    Amt DOUBLE,
    ByRate DOUBLE
);

-- Seed rows: what the code reads before any form can write it.

-- The single company record; Frm_Edit_Company and Frm_Restorer update it without a WHERE.
-- The financial year is the one current when the database is made (1 April to 1 April, as
-- Frm_Edit_Company computes Fine_To), so that today's date passes Check_Financial_Date.
INSERT INTO Company_Creation (S_No, Company_Name, Company_ID, Street, Street2, City, State,
    Zip_Code, Country, Phone, Fax, E_Mail, Web_Site, Fine_Year, Fine_To, Book_From, Book_To,
    Business_Type, Annual_Revenue)
VALUES (1, '', '', '', '', '', '', '', '', '', '', '', '',
    strftime('%Y', 'now', 'localtime', '-3 months') || '-04-01 00:00:00.000',
    (strftime('%Y', 'now', 'localtime', '-3 months') + 1) || '-04-01 00:00:00.000',
    strftime('%Y', 'now', 'localtime', '-3 months') || '-04-01 00:00:00.000',
    (strftime('%Y', 'now', 'localtime', '-3 months') + 1) || '-04-01 00:00:00.000',
    '', '');

INSERT INTO Company_Contact_Person (S_No, Person_Name, Street, City, State, Country, Phone,
    Zip_Code, E_Mail, Fax, Web_Site, Role)
VALUES (1, '', '', '', '', '', '', '', '', '', '', '');

-- Get_Todays_date: the working date the forms start on.
INSERT INTO "Current_Date" (S_no, "Current_Date")
VALUES (1, strftime('%Y-%m-%d 00:00:00.000', 'now', 'localtime'));

-- The built-in administrator: User_Name empty marks the superuser (Check_Superuser; only it may
-- delete a company, and Frm_Delete does not list it). Login admin / admin; the password as
-- Module1.Encrypt("admin") gives it.
INSERT INTO User_Creation (S_no, User_Name, User_ID, User_Password, Description, User_Type)
VALUES (1, NULL, 'admin', 'WmQdJ08AEeU=', 'Administrator', 'ADMINISTRATOR');

-- As Frm_User_Creation writes an ADMINISTRATOR: every right.
INSERT INTO User_Permission (S_no, User_ID, User_Name, Operation, Permission)
VALUES (1, 'admin', '', '11111',
    '1111111111111111111111111111111111111111111111111111111111111111111111111111111111');

-- The home currency (Get_Currency reads S_No 1; Currency_Format reads Decimal_Place).
INSERT INTO Currency_Creation (S_No, Currency_Name, Currency_Symbol, Abbreviation, Sub_Currency,
    Decimal_Place, Comments)
VALUES (1, 'Rupee', 'Rs.', 'INR', 'Paisa', 2, '');

-- The vouchers list Voucher_Type 'Sales' or 'Purchase'.
INSERT INTO Voucher_Creation (S_no, Voucher_Name, Voucher_Type, Voucher_Numbering, Comments,
    Prefix, Postfix, Start_From)
VALUES (1, 'Sales', 'Sales', 'Manual', '', '', '', 1),
       (2, 'Purchase', 'Purchase', 'Manual', '', '', '', 1);

-- The 28 built-in account groups (Frm_Account protects S_no 1 to 28). Primary groups carry
-- Primary 'Y' and their own number as Under and Superid; sub-groups carry Primary NULL (PLREPORT
-- lists "superid = 9 and Primary is null"), their parent's name as Account_Type, their own
-- number as Under (accounts copy it) and their primary's number as Superid. A new primary gets
-- max(Under)+1 and max(Superid)+1; a new sub-group copies its parent's Under and Superid.
-- Numbers the code names: Superid 1 Duties & Taxes, 3 Bank Accounts, 9 Sales A/c and Purchase;
-- Under 8, 9 never parents; 11 Sales A/c; 12 Bank Accounts; 12, 13, 14 cash and bank (14 cash:
-- the journal leaves it out); 15 Duties & Taxes (tax accounts); 21 Purchase (vendors); 26 opening
-- stock; 27, 28 the parties of credit and debit notes.
INSERT INTO Account_Group_Master (S_no, Group_Name, Account_Type, Comments, "Primary", Under, Superid)
VALUES (1, 'Current Liabilities', NULL, '', 'Y', 1, 1),
       (2, 'Capital Account', NULL, '', 'Y', 2, 2),
       (3, 'Current Assets', NULL, '', 'Y', 3, 3),
       (4, 'Fixed Assets', NULL, '', 'Y', 4, 4),
       (5, 'Investments', NULL, '', 'Y', 5, 5),
       (6, 'Loans (Liability)', NULL, '', 'Y', 6, 6),
       (7, 'Misc. Expenses (Asset)', NULL, '', 'Y', 7, 7),
       (8, 'Suspense A/c', NULL, '', 'Y', 8, 8),
       (9, 'Profit & Loss A/c', NULL, '', 'Y', 9, 9),
       (10, 'Reserves & Surplus', 'Capital Account', '', NULL, 10, 2),
       (11, 'Sales A/c', 'Profit & Loss A/c', '', NULL, 11, 9),
       (12, 'Bank Accounts', 'Current Assets', '', NULL, 12, 3),
       (13, 'Bank OD A/c', 'Loans (Liability)', '', NULL, 13, 6),
       (14, 'Cash-in-Hand', 'Current Assets', '', NULL, 14, 3),
       (15, 'Duties & Taxes', 'Current Liabilities', '', NULL, 15, 1),
       (16, 'Provisions', 'Current Liabilities', '', NULL, 16, 1),
       (17, 'Deposits (Asset)', 'Current Assets', '', NULL, 17, 3),
       (18, 'Loans & Advances (Asset)', 'Current Assets', '', NULL, 18, 3),
       (19, 'Secured Loans', 'Loans (Liability)', '', NULL, 19, 6),
       (20, 'Unsecured Loans', 'Loans (Liability)', '', NULL, 20, 6),
       (21, 'Purchase', 'Profit & Loss A/c', '', NULL, 21, 9),
       (22, 'Direct Expenses', 'Profit & Loss A/c', '', NULL, 22, 9),
       (23, 'Indirect Expenses', 'Profit & Loss A/c', '', NULL, 23, 9),
       (24, 'Direct Incomes', 'Profit & Loss A/c', '', NULL, 24, 9),
       (25, 'Indirect Incomes', 'Profit & Loss A/c', '', NULL, 25, 9),
       (26, 'Stock-in-Hand', 'Current Assets', '', NULL, 26, 3),
       (27, 'Sundry Debtors', 'Current Assets', '', NULL, 27, 3),
       (28, 'Sundry Creditors', 'Current Liabilities', '', NULL, 28, 1);

-- Frm_Closing_Stock saves only rows whose group (Nature) is filled, and only saved rows fill it:
-- the twelve months of the financial year, April first, under Stock-in-Hand.
INSERT INTO Closing_Stock (S_No, Month, Amount, Nature, Serial, Acname, Acgroup, Super_Group, Under)
VALUES (1, 'April', 0, 'Stock-in-Hand', '', 'Closing Stock', 'Stock-in-Hand', '3', '26'),
       (2, 'May', 0, 'Stock-in-Hand', '', 'Closing Stock', 'Stock-in-Hand', '3', '26'),
       (3, 'June', 0, 'Stock-in-Hand', '', 'Closing Stock', 'Stock-in-Hand', '3', '26'),
       (4, 'July', 0, 'Stock-in-Hand', '', 'Closing Stock', 'Stock-in-Hand', '3', '26'),
       (5, 'August', 0, 'Stock-in-Hand', '', 'Closing Stock', 'Stock-in-Hand', '3', '26'),
       (6, 'September', 0, 'Stock-in-Hand', '', 'Closing Stock', 'Stock-in-Hand', '3', '26'),
       (7, 'October', 0, 'Stock-in-Hand', '', 'Closing Stock', 'Stock-in-Hand', '3', '26'),
       (8, 'November', 0, 'Stock-in-Hand', '', 'Closing Stock', 'Stock-in-Hand', '3', '26'),
       (9, 'December', 0, 'Stock-in-Hand', '', 'Closing Stock', 'Stock-in-Hand', '3', '26'),
       (10, 'January', 0, 'Stock-in-Hand', '', 'Closing Stock', 'Stock-in-Hand', '3', '26'),
       (11, 'February', 0, 'Stock-in-Hand', '', 'Closing Stock', 'Stock-in-Hand', '3', '26'),
       (12, 'March', 0, 'Stock-in-Hand', '', 'Closing Stock', 'Stock-in-Hand', '3', '26');
