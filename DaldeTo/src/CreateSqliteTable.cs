/*
 * Creates the database tables a new database needs, one at a time: each block asks
 * DbConnectSqlClient.GetRecordCount about sys.Tables for a user table (Type 'U') with one name,
 * and runs a CREATE TABLE batch through ExecuteQuery only when the count is zero. Some batches
 * also insert default rows after the CREATE, so those rows are written only when the table itself
 * is new. The four methods share no state and can be called again on an existing database, where
 * every table already present is skipped. Existing tables are never altered, so a column added to
 * a CREATE string below reaches only databases that lack that table.
 */
using System;
using Microsoft.Data.SqlClient;

namespace DaldeTo
{
    /// <summary>
    /// Has no fields; every method builds its SQL in a local string and hands all database work to
    /// DbConnectSqlClient. Order matters only where two methods create the same table name, as
    /// Createtable and FinanceCreatetable both do for area.
    /// </summary>
    internal static class CreateSqliteTable
    {
        /// <summary>
        /// Runs seventeen check-then-create steps in the order written. Nothing here catches
        /// exceptions, so whatever ExecuteQuery does on a failing batch decides whether the later
        /// tables are still attempted. A table found present is skipped without comparing its
        /// columns to the definition below.
        /// </summary>
        public static void Createtable()
        {
            // Reused for every batch and assigned right before each ExecuteQuery call, so one
            // table's SQL never leaks into the next step.
            string FormQuery;
            //ATASK
            if (DbConnectSqlClient.GetRecordCount(" FROM sys.Tables WHERE  Type = N'U' AND Name = N'ATask'") == 0)
            {
                // Reached only when the count for this name in sys.Tables was zero. IDENTITY(1,1)
                // makes SQL Server number id from 1 upward, so inserts must leave id out. Columns
                // other than the key accept NULL.
                FormQuery = @"CREATE TABLE ATask (
			id INTEGER NOT NULL IDENTITY(1,1) PRIMARY KEY,
			tdate DATE ,
			Title VARCHAR(40) ,
			Message VARCHAR(100) ,
			TNote VARCHAR(100) ,
			Role INTEGER,	
			fstatus VARCHAR(32) ,
			fclose BIT,
			userid VARCHAR(20));";
                // The second argument is fixed text naming the step; the SQL that runs is the
                // FormQuery string.
                DbConnectSqlClient.ExecuteQuery(FormQuery, "Assign TASK Table Created");
            }

            //Company 
            if (DbConnectSqlClient.GetRecordCount(" FROM sys.Tables WHERE  Type = N'U' AND Name = N'company'") == 0)
            {
                // The INSERT shares one batch with the CREATE, so it runs only when the table was
                // missing and a rerun never adds a second company row. The identity gives that row
                // id 1. address, mobile, gst and NACHno are not listed and stay NULL.
                FormQuery = @"CREATE TABLE company (id INTEGER NOT NULL IDENTITY(1,1) PRIMARY KEY,
			company varchar(35) NOT NULL ,
			address varchar(100) ,
			mobile varchar(35)  ,
			gst varchar(35) ,
			dtfrom Date  ,
			dtto Date  ,
			Ccode varchar(25) , 
			ELastYear BIT ,
			Autohpa BIT ,
			CDefault BIT ,
			NACHno varchar(50),
			BlockOD BIT,
			BlockVAS BIT);
		
			INSERT INTO COMPANY (company,dtfrom,dtto,ccode,autohpa,CDefault,blockod,blockvas,ELastYear) VALUES('DEMO COMPANY',GETDATE(),GETDATE(),'DEMO',1,1,0,0,0 )";
                // The seeded row gets dtfrom and dtto both from GETDATE() cut to DATE, which puts
                // both on the creation day. autohpa and CDefault are 1, and blockod, blockvas and
                // ELastYear are 0.
                DbConnectSqlClient.ExecuteQuery(FormQuery, "Company Table Created");
            }

            //CurrentUser 
            if (DbConnectSqlClient.GetRecordCount(" FROM sys.Tables WHERE  Type = N'U' AND Name = N'CurrentUser'") == 0)
            {
                // Userid here is INTEGER, while userlogin.userid is VARCHAR(32). No foreign key
                // links the two. LoginDate is smalldatetime, which stores time only to the minute.
                FormQuery = @"CREATE TABLE CurrentUser (
			Id INTEGER NOT NULL IDENTITY(1,1) PRIMARY KEY,
			UserName VARCHAR(32),
			Userid INTEGER ,
			LoginDate smalldatetime	,
			ProcessAppId VARCHAR(64));";
                DbConnectSqlClient.ExecuteQuery(FormQuery, "CurrentUser Table Created");
            }

            //User Login 
            if (DbConnectSqlClient.GetRecordCount(" FROM sys.Tables WHERE  Type = N'U' AND Name = N'userlogin'") == 0)
            {
                // username, userid, userpass and roleid are NOT NULL, so every insert must supply
                // all four. The seeded row fills those four plus sgroup 0 and gets id 1. Its
                // roleid 1 matches the id the role table's first seeded row receives, but no
                // foreign key enforces that match.
                FormQuery = @"CREATE TABLE userlogin (
			id INTEGER NOT NULL IDENTITY(1,1) PRIMARY KEY,
			username varchar(32) NOT NULL,
			userid varchar(32) NOT NULL ,
			userpass varchar(32) NOT NULL  ,
			roleid INTEGER NOT NULL ,
			mobile varchar(35)  ,
			email varchar(60)  ,
			address varchar(100)  ,
			salary INTEGER ,
			Aadhar varchar(32) ,
			bank varchar(32) ,
			IFSC varchar(32) ,
			acno varchar(32) ,
			lastlogin Date ,
			sgroup INTEGER );
			INSERT INTO userlogin (username,userid,userpass,roleid,sgroup) VALUES('Admin','admin','admin',1,0)";
                // lastlogin is DATE, so it keeps only the day, unlike CurrentUser.LoginDate, which
                // also keeps the time.
                DbConnectSqlClient.ExecuteQuery(FormQuery, "Userlogin Table Created");
            }

            //Attandance 
            if (DbConnectSqlClient.GetRecordCount(" FROM sys.Tables WHERE  Type = N'U' AND Name = N'Attandance'") == 0)
            {
                // InDate and OutDate are DATETIME, so both hold a full time stamp. OutDate can be
                // NULL, because only id is NOT NULL.
                FormQuery = @"CREATE TABLE Attandance (id INTEGER NOT NULL IDENTITY(1,1) PRIMARY KEY,
			UserId Integer ,
			InDate Datetime ,
			OutDate Datetime  );";
                DbConnectSqlClient.ExecuteQuery(FormQuery, "Attandance Table Created");
            }

            //Role
            if (DbConnectSqlClient.GetRecordCount(" FROM sys.Tables WHERE  Type = N'U' AND Name = N'role'") == 0)
            {
                // Seeds five roles in insert order, so the identity assigns Master=1, Cashier=2,
                // Accounting=3, Viewer=4 and Tele Caller=5, with description left NULL. Any code
                // that refers to these roles by number depends on this order.
                FormQuery = @"CREATE TABLE role (
			id INTEGER NOT NULL IDENTITY(1,1) PRIMARY KEY,
			rolename varchar(32),
			description varchar(100) );
			INSERT INTO role (rolename) VALUES('Master');
			INSERT INTO role (rolename) VALUES('Cashier');
			INSERT INTO role (rolename) VALUES('Accounting');
			INSERT INTO role (rolename) VALUES('Viewer');
			INSERT INTO role (rolename) VALUES('Tele Caller');";
                DbConnectSqlClient.ExecuteQuery(FormQuery, "Role Table Created");
            }
            //Rolelist
            if (DbConnectSqlClient.GetRecordCount(" FROM sys.Tables WHERE  Type = N'U' AND Name = N'rolelist'") == 0)
            {
                // Starts empty. Each row pairs a roleid with a window, stored both as a name and
                // as a windowid, plus the BIT flags ralter, rcreate, rshow, rdelete and bdate. No
                // constraint stops two rows for the same role and window.
                FormQuery = @"CREATE TABLE rolelist (
			id INTEGER NOT NULL IDENTITY(1,1) PRIMARY KEY,
			roleid INTEGER ,
			window varchar(32) ,
			windowid INTEGER  ,
			ralter BIT ,
			rcreate BIT ,
			rshow BIT ,
			rdelete BIT ,
			bdate BIT ); ";
                DbConnectSqlClient.ExecuteQuery(FormQuery, "Rolelist Table Created");
            }


            //AREA
            if (DbConnectSqlClient.GetRecordCount(" FROM sys.Tables WHERE  Type = N'U' AND Name = N'area'") == 0)
            {
                // This definition of area has Area and PINCODE columns. FinanceCreatetable creates
                // area with a single 35-character area column instead. Because both methods skip a
                // table that already exists, whichever one runs first on a database fixes the
                // columns of area.
                FormQuery = @"CREATE TABLE area (
			id VARCHAR(32) NOT NULL PRIMARY KEY,
			Area VARCHAR(32),
			PINCODE VARCHAR(20) ); ";
                DbConnectSqlClient.ExecuteQuery(FormQuery, "Area Table Created");
            }


            //ACCOUNT
            if (DbConnectSqlClient.GetRecordCount(" FROM sys.Tables WHERE  Type = N'U' AND Name = N'account'") == 0)
            {
                // id has no IDENTITY, so callers must supply a unique value. PRIMARY KEY also
                // makes it NOT NULL. opening is DECIMAL(14,2), which holds up to 12 digits before
                // the point; cbounce and cbParty are DECIMAL(8,2), which tops out at 999999.99.
                FormQuery = @"CREATE TABLE account (
			id VARCHAR(64) PRIMARY KEY,
			lock BIT,
			fgroup INTEGER,
			sgroup INTEGER,
			aname VARCHAR(64),
			address VARCHAR(255),
			mobile VARCHAR(32),
			anote VARCHAR(255),
			gstno VARCHAR(64),
			person VARCHAR(32),
			area VARCHAR(32),
			opening DECIMAL(14,2),
			dc BIT ,
			Company INTEGER,
			edited DATE,
			userid VARCHAR(32),
			cbounce DECIMAL(8,2),
			cbParty DECIMAL(8,2),
			UMRN VARCHAR(50),
			BACNAME VARCHAR(60),
			BIFSC VARCHAR(32),
			BACNO VARCHAR(50),
			BREFID VARCHAR(50),
			SCODE VARCHAR(32)); ";
                DbConnectSqlClient.ExecuteQuery(FormQuery, "Account Table Created");
            }

            //FGROUP
            if (DbConnectSqlClient.GetRecordCount(" FROM sys.Tables WHERE  Type = N'U' AND Name = N'fgroup'") == 0)
            {
                // Seeds 46 rows with sno 0 through 45 in order, so each seeded row's identity id
                // is sno plus one; for example, 'CASH-IN-HAND' has sno 4 and id 5. Every seeded
                // row has ssno 0 and hide NULL. flock is 1 except for sno 42 and 43, which get 0.
                // The seed uses only 'B' or 'P' for nature, but the column accepts any text up to
                // 10 characters.
                FormQuery = @"CREATE TABLE fgroup (
			id INTEGER NOT NULL IDENTITY(1,1) PRIMARY KEY,
			sno INTEGER ,
			ssno INTEGER,
			name VARCHAR(32) ,
			flock BIT,
			nature VARCHAR(10) ,
			hide INTEGER );
			INSERT INTO fgroup (sno,ssno,name,flock,nature) VALUES(0 ,0,'NO GROUP',1,'B');
			INSERT INTO fgroup (sno,ssno,name,flock,nature) VALUES(1 ,0,'BANK ACCOUNT',1,'B');
			INSERT INTO fgroup (sno,ssno,name,flock,nature) VALUES(2 ,0,'BRANCH / DIVISION',1,'B');
			INSERT INTO fgroup (sno,ssno,name,flock,nature) VALUES(3 ,0,'CAPITAL ACCOUNT',1,'B');
			INSERT INTO fgroup (sno,ssno,name,flock,nature) VALUES(4 ,0,'CASH-IN-HAND',1,'B');
			INSERT INTO fgroup (sno,ssno,name,flock,nature) VALUES(5 ,0,'CURRENT ASSETS',1,'B');
			INSERT INTO fgroup (sno,ssno,name,flock,nature) VALUES(6 ,0,'CURRENT LIABILITIES',1,'B');
			INSERT INTO fgroup (sno,ssno,name,flock,nature) VALUES(7 ,0,'DIRECT EXPENSES',1,'P');
			INSERT INTO fgroup (sno,ssno,name,flock,nature) VALUES(8 ,0,'DIRECT INCOMES',1,'P');
			INSERT INTO fgroup (sno,ssno,name,flock,nature) VALUES(9 ,0,'EXPENCES (DIRECT)',1,'P');
			INSERT INTO fgroup (sno,ssno,name,flock,nature) VALUES(10,0,'EXPENCES (INDIRECT)',1,'P');
			INSERT INTO fgroup (sno,ssno,name,flock,nature) VALUES(11,0,'FIXED ASSETS',1,'B');
			INSERT INTO fgroup (sno,ssno,name,flock,nature) VALUES(12,0,'INCOME (DIRECT)',1,'P');
			INSERT INTO fgroup (sno,ssno,name,flock,nature) VALUES(13,0,'INCOME (INDIRECT)',1,'P');
			INSERT INTO fgroup (sno,ssno,name,flock,nature) VALUES(14,0,'INDIRECT EXPENSES',1,'P');
			INSERT INTO fgroup (sno,ssno,name,flock,nature) VALUES(15,0,'INDIRECT INCOMES',1,'P');
			INSERT INTO fgroup (sno,ssno,name,flock,nature) VALUES(16,0,'INVESTMENTS',1,'B');
			INSERT INTO fgroup (sno,ssno,name,flock,nature) VALUES(17,0,'LOANS & ADVANCES (ASSET)',1,'B');
			INSERT INTO fgroup (sno,ssno,name,flock,nature) VALUES(18,0,'LOANS (LIABILITY)',1,'B');
			INSERT INTO fgroup (sno,ssno,name,flock,nature) VALUES(19,0,'MISC.EXPENSES (ASSET)',1,'B');
			INSERT INTO fgroup (sno,ssno,name,flock,nature) VALUES(20,0,'PURCHASE ACCOUNT',1,'P');
			INSERT INTO fgroup (sno,ssno,name,flock,nature) VALUES(21,0,'SALES ACCOUNTS',1,'P');
			INSERT INTO fgroup (sno,ssno,name,flock,nature) VALUES(22,0,'SUSPENSE A/C',1,'B');
			INSERT INTO fgroup (sno,ssno,name,flock,nature) VALUES(23,0,' Profit & Loss A/c',1,'P');
			INSERT INTO fgroup (sno,ssno,name,flock,nature) VALUES(24,0,'Closing Stock',1,'P');
			INSERT INTO fgroup (sno,ssno,name,flock,nature) VALUES(25,0,'BANK OCC A/C',1,'B');
			INSERT INTO fgroup (sno,ssno,name,flock,nature) VALUES(26,0,'BANK OD A/C',1,'B');
			INSERT INTO fgroup (sno,ssno,name,flock,nature) VALUES(27,0,'DEPOSITS (ASSETS)',1,'B');
			INSERT INTO fgroup (sno,ssno,name,flock,nature) VALUES(28,0,'DUTIES & TAXES',1,'P');
			INSERT INTO fgroup (sno,ssno,name,flock,nature) VALUES(29,0,'PROVISIONS',1,'B');
			INSERT INTO fgroup (sno,ssno,name,flock,nature) VALUES(30,0,'RESERVES & SURPLUS',1,'B');
			INSERT INTO fgroup (sno,ssno,name,flock,nature) VALUES(31,0,'RETAINED EARNING',1,'B');
			INSERT INTO fgroup (sno,ssno,name,flock,nature) VALUES(32,0,'SECURED LOANS',1,'B');
			INSERT INTO fgroup (sno,ssno,name,flock,nature) VALUES(33,0,'SUNDRY CREDITORS',1,'B');
			INSERT INTO fgroup (sno,ssno,name,flock,nature) VALUES(34,0,'SUNDRY DEBTORS',1,'B');
			INSERT INTO fgroup (sno,ssno,name,flock,nature) VALUES(35,0,'UNSECURED LOAN',1,'B');
			INSERT INTO fgroup (sno,ssno,name,flock,nature) VALUES(36,0,'Opening Stock',1,'P');
			INSERT INTO fgroup (sno,ssno,name,flock,nature) VALUES(37,0,'Salaries and Wages',1,'P');
			INSERT INTO fgroup (sno,ssno,name,flock,nature) VALUES(38,0,'Interest Paid',1,'P');
			INSERT INTO fgroup (sno,ssno,name,flock,nature) VALUES(39,0,'Non Current Assets',1,'B');
			INSERT INTO fgroup (sno,ssno,name,flock,nature) VALUES(40,0,'Shareholders Fund',1,'B');
			INSERT INTO fgroup (sno,ssno,name,flock,nature) VALUES(41,0,'DEALER',1,'B');
			INSERT INTO fgroup (sno,ssno,name,flock,nature) VALUES(42,0,'Deposits Liabilities',0,'B');
			INSERT INTO fgroup (sno,ssno,name,flock,nature) VALUES(43,0,'Cheque Discount',0,'B');
			INSERT INTO fgroup (sno,ssno,name,flock,nature) VALUES(44,0,'Gst Payable/Receivable',1,'B');
			INSERT INTO fgroup (sno,ssno,name,flock,nature) VALUES(45,0,'METAL',1,'B');";
                // Because the INSERTs travel in the same batch as the CREATE, rerunning this
                // method never duplicates the seeded groups.
                DbConnectSqlClient.ExecuteQuery(FormQuery, "Group Table Created");
            }

            //SGROUP
            if (DbConnectSqlClient.GetRecordCount(" FROM sys.Tables WHERE  Type = N'U' AND Name = N'sgroup'") == 0)
            {
                // Seeds ten rows, all with fgroup 17, which receive ids 1 to 10. No constraint
                // ties this column to the fgroup table. Among the seeded fgroup rows, 17 is the id
                // of 'INVESTMENTS' but the sno of 'LOANS & ADVANCES (ASSET)', so a lookup has to
                // know which column it is matching.
                FormQuery = @"CREATE TABLE sgroup (
			id INTEGER NOT NULL IDENTITY(1,1) PRIMARY KEY,
			fgroup INTEGER ,
			sname VARCHAR(64) );
			INSERT INTO sgroup (fgroup,sname) VALUES(17,'F 0');
			INSERT INTO sgroup (fgroup,sname) VALUES(17,'F 1');
			INSERT INTO sgroup (fgroup,sname) VALUES(17,'Finance A');
			INSERT INTO sgroup (fgroup,sname) VALUES(17,'F A');
			INSERT INTO sgroup (fgroup,sname) VALUES(17,'F B');
			INSERT INTO sgroup (fgroup,sname) VALUES(17,'Finance B');
			INSERT INTO sgroup (fgroup,sname) VALUES(17,'Finance C');
			INSERT INTO sgroup (fgroup,sname) VALUES(17,'Finance D');
			INSERT INTO sgroup (fgroup,sname) VALUES(17,'Finance E');
			INSERT INTO sgroup (fgroup,sname) VALUES(17,'DEALING');";
                // Runs only if sgroup was missing; an existing sgroup keeps its rows and gains no
                // seeds.
                DbConnectSqlClient.ExecuteQuery(FormQuery, "Sub Group Table Created");
            }
            //WINDOW
            if (DbConnectSqlClient.GetRecordCount(" FROM sys.Tables WHERE  Type = N'U' AND Name = N'window'") == 0)
            {
                // wname is NOT NULL and UNIQUE, so inserting the same window name twice fails. The
                // table starts empty.
                FormQuery = @"CREATE TABLE window (
			id INTEGER NOT NULL IDENTITY(1,1) PRIMARY KEY,
			wname VARCHAR(32) NOT NULL UNIQUE ,
			description VARCHAR(100) );";
                DbConnectSqlClient.ExecuteQuery(FormQuery, "window Table Created");
            }
            //VOUCHER
            if (DbConnectSqlClient.GetRecordCount(" FROM sys.Tables WHERE  Type = N'U' AND Name = N'Voucher'") == 0)
            {
                // d_name and c_name are VARCHAR(32) text, not numeric keys. amount is
                // DECIMAL(14,2). v_date is DATE and keeps only the day, while edate is DATETIME
                // and keeps the time as well.
                FormQuery = @"CREATE TABLE Voucher (
			id INTEGER NOT NULL IDENTITY(1,1) PRIMARY KEY,
			sno VARCHAR(32) ,
			vchno VARCHAR(32) ,
			v_date DATE ,
			d_name VARCHAR(32)  ,
			c_name VARCHAR(32) ,
			amount DECIMAL(14,2) ,
			narration VARCHAR(100)  ,
			what VARCHAR(25) ,
			chqno VARCHAR(30) ,
			banK VARCHAR(35) ,
			vchtype VARCHAR(20),
			vchid INTEGER ,
			edate DATETIME ,
			userid VARCHAR(20));";
                DbConnectSqlClient.ExecuteQuery(FormQuery, "Voucher Table Created");
            }

            //PRODUCT
            if (DbConnectSqlClient.GetRecordCount(" FROM sys.Tables WHERE  Type = N'U' AND Name = N'product'") == 0)
            {

                // oqty, orate and tax are DECIMAL(14,2), so they keep two decimal places.
                // inventory is a plain INTEGER with no default. The identity id starts at 1.
                FormQuery = @"CREATE TABLE product (
			id INTEGER NOT NULL IDENTITY(1,1) PRIMARY KEY,
			pname VARCHAR(64) ,
			pcode VARCHAR(32) ,
			category VARCHAR(32) ,
			description VARCHAR(64)  ,
			inventory INTEGER ,
			measure VARCHAR(20)  ,
			oqty DECIMAL(14,2)  ,
			orate DECIMAL(14,2) ,
			tax DECIMAL(14,2) ,
			edate DATETIME ,
			userid VARCHAR(20));";
                DbConnectSqlClient.ExecuteQuery(FormQuery, "Product Table Created");
            }

            //STOCK
            if (DbConnectSqlClient.GetRecordCount(" FROM sys.Tables WHERE  Type = N'U' AND Name = N'stock'") == 0)
            {
                // productid is VARCHAR(32), while product.id is an INTEGER identity, so
                // comparisons between the two rely on type conversion. Qty, Rate, Purchase and
                // sale share the DECIMAL(14,2) precision used in product.
                FormQuery = @"CREATE TABLE stock (
			Id INTEGER NOT NULL IDENTITY(1,1) PRIMARY KEY,
			productid VARCHAR(32) ,
			pcode VARCHAR(32) ,
			Qty DECIMAL(14,2) ,
			Rate DECIMAL(14,2)  ,
			Vchid INTEGER ,
			Purchase DECIMAL(14,2)  ,
			sale DECIMAL(14,2) );";
                DbConnectSqlClient.ExecuteQuery(FormQuery, "Product Table Created");
            }

            //SMS
            if (DbConnectSqlClient.GetRecordCount(" FROM sys.Tables WHERE  Type = N'U' AND Name = N'sms'") == 0)
            {
                // Starts empty. send is INTEGER rather than BIT, so it can hold values other than
                // 0 and 1. message is capped at 255 characters.
                FormQuery = @"CREATE TABLE sms (
			id INTEGER NOT NULL IDENTITY(1,1) PRIMARY KEY ,
			sdate DATE,
			mobileno VARCHAR(35),
			message VARCHAR(255),
			status VARCHAR(100),
			send INTEGER,
			acno VARCHAR(35));";
                DbConnectSqlClient.ExecuteQuery(FormQuery, "Sms Table Created");
            }

            //Letter
            if (DbConnectSqlClient.GetRecordCount(" FROM sys.Tables WHERE  Type = N'U' AND Name = N'Letter'") == 0)
            {
                // The Letter column uses the TEXT type, which SQL Server will not compare with =
                // or sort, so queries must filter on id, Title or Ltype instead.
                FormQuery = @"CREATE TABLE Letter (
			id INTEGER NOT NULL IDENTITY(1,1) PRIMARY KEY ,
			Title VARCHAR(100),
			Letter TEXT,
			Ltype INTEGER );";
                DbConnectSqlClient.ExecuteQuery(FormQuery, "Letter Table Created");
            }


        }
        //FINANCE 
        public static void FinanceCreatetable()
        {
            // Applies the same check-then-create pattern to 23 tables. Most of them use
            // caller-supplied VARCHAR primary keys instead of IDENTITY, so the code that inserts
            // rows must produce unique ids itself. Several tables refer to others only through
            // plain text columns such as acno, with no foreign keys.
            string FormQuery;
            //AREA
            if (DbConnectSqlClient.GetRecordCount(" FROM sys.Tables WHERE  Type = N'U' AND Name = N'area'") == 0)
            {
                // Skipped when Createtable has already made area. If this runs first, area gets
                // only id and a 35-character area column, and Createtable then skips its PINCODE
                // definition.
                FormQuery = @"CREATE TABLE area (
			id VARCHAR(32) PRIMARY KEY,
			area VARCHAR(35) );";
                DbConnectSqlClient.ExecuteQuery(FormQuery, "Area Table Created");
            }

            //INSURANCE
            if (DbConnectSqlClient.GetRecordCount(" FROM sys.Tables WHERE  Type = N'U' AND Name = N'insurance'") == 0)
            {
                // id is a VARCHAR(64) key with no default, so every insert must supply it.
                FormQuery = @"CREATE TABLE insurance (
			id VARCHAR(64) PRIMARY KEY,
			company VARCHAR(64),
			caddress VARCHAR(255),
			agent VARCHAR(32),
			cphone VARCHAR(35),
			aphone VARCHAR(35) );";
                DbConnectSqlClient.ExecuteQuery(FormQuery, "Insurance Table Created");
            }

            //GURAGE
            if (DbConnectSqlClient.GetRecordCount(" FROM sys.Tables WHERE  Type = N'U' AND Name = N'gurage'") == 0)
            {
                // what is an INTEGER with no default or check, so the only limit on its values is
                // the code that writes it.
                FormQuery = @"CREATE TABLE gurage (
			id VARCHAR(32) PRIMARY KEY,
			shop VARCHAR(40),
			gaddress VARCHAR(100),
			agent VARCHAR(32),
			phone VARCHAR(35),
			mobile VARCHAR(35),
			what INTEGER );";
                DbConnectSqlClient.ExecuteQuery(FormQuery, "Gurage Table Created");
            }

            //VTYPE
            if (DbConnectSqlClient.GetRecordCount(" FROM sys.Tables WHERE  Type = N'U' AND Name = N'vtype'") == 0)
            {
                // All four columns are text, and id is a caller-supplied key of up to 32
                // characters.
                FormQuery = @"CREATE TABLE vtype (
			id VARCHAR(32) PRIMARY KEY,
			vname VARCHAR(40),
			mname VARCHAR(35),
			mclass VARCHAR(35) );";
                DbConnectSqlClient.ExecuteQuery(FormQuery, "Vehicle Type Table Created");
            }

            //HPA
            if (DbConnectSqlClient.GetRecordCount(" FROM sys.Tables WHERE  Type = N'U' AND Name = N'hpa'") == 0)
            {
                // Id is a caller-supplied VARCHAR(64) key, the same as in insurance and dealer.
                FormQuery = @"CREATE TABLE hpa (
			Id VARCHAR(64) PRIMARY KEY,
			company VARCHAR(64),
			caddress VARCHAR(255),
			phone VARCHAR(64) );";
                DbConnectSqlClient.ExecuteQuery(FormQuery, "Vehicle Type Table Created");
            }

            //CATEGORY
            if (DbConnectSqlClient.GetRecordCount(" FROM sys.Tables WHERE  Type = N'U' AND Name = N'category'") == 0)
            {
                // Seeds three categories in insert order, giving ids 1, 2 and 3. address.category
                // is an INTEGER column, but no foreign key checks it against these ids.
                FormQuery = @"CREATE TABLE category (
			Id INTEGER NOT NULL IDENTITY(1,1) PRIMARY KEY,
			cname VARCHAR(64)  );
			INSERT INTO category (cname) VALUES('General') ;
			INSERT INTO category (cname) VALUES('Sales / Staff Man') ;
			INSERT INTO category (cname) VALUES('Seizer / Recovery Person / Agents') ;";
                DbConnectSqlClient.ExecuteQuery(FormQuery, "category Type Table Created");
            }


            //DEALER
            if (DbConnectSqlClient.GetRecordCount(" FROM sys.Tables WHERE  Type = N'U' AND Name = N'dealer'") == 0)
            {
                // id is a caller-supplied VARCHAR(64) key; ph1 and ph2 are free text of up to 64
                // characters.
                FormQuery = @"CREATE TABLE dealer (
			id VARCHAR(64) PRIMARY KEY,
			shop VARCHAR(64),
			dname VARCHAR(64),
			daddress VARCHAR(255),
			ph1 VARCHAR(64),
			ph2 VARCHAR(64) );";
                DbConnectSqlClient.ExecuteQuery(FormQuery, "Dealer Table Created");
            }

            //ADDGIVEN
            if (DbConnectSqlClient.GetRecordCount(" FROM sys.Tables WHERE  Type = N'U' AND Name = N'addgiven'") == 0)
            {
                FormQuery = @"CREATE TABLE addgiven (
			id VARCHAR(64) PRIMARY KEY,
			sname VARCHAR(64),
			saddress VARCHAR(255),
			ph1 VARCHAR(64),
			ph2 VARCHAR(64) );";
                DbConnectSqlClient.ExecuteQuery(FormQuery, "Address Given Table Created");
            }

            //USERDEFINE
            if (DbConnectSqlClient.GetRecordCount(" FROM sys.Tables WHERE  Type = N'U' AND Name = N'userdefine'") == 0)
            {
                // Seeds four entries with ids 1 to 4 and an empty-string snote rather than NULL.
                // duserdefine.uid is an INTEGER that no constraint ties to these ids.
                FormQuery = @"CREATE TABLE userdefine (
			Id INTEGER NOT NULL IDENTITY(1,1) PRIMARY KEY,
			uname VARCHAR(64),
			snote VARCHAR(255) );
INSERT INTO userdefine (uname,snote) VALUES('Cancellation Given','');
INSERT INTO userdefine (uname,snote) VALUES('Call and Informed','');
INSERT INTO userdefine (uname,snote) VALUES('Notice Sended','');
INSERT INTO userdefine (uname,snote) VALUES('Final Notice Sended','');";
                DbConnectSqlClient.ExecuteQuery(FormQuery, "Userdefine Table Created");
            }


            //DUSERDEFINE
            if (DbConnectSqlClient.GetRecordCount(" FROM sys.Tables WHERE  Type = N'U' AND Name = N'duserdefine'") == 0)
            {
                // Starts empty. udate is DATE and keeps only the day, while edate is DATETIME and
                // keeps the time as well.
                FormQuery = @"CREATE TABLE duserdefine (
			Id INTEGER NOT NULL IDENTITY(1,1) PRIMARY KEY,
			uid INTEGER,
			udate DATE ,
			acno VARCHAR(64),
			udnote VARCHAR(255) ,
			edate DATETIME,
			userid VARCHAR(64));";
                DbConnectSqlClient.ExecuteQuery(FormQuery, "dUserdefine Table Created");
            }

            //VEHICLESTATUS
            if (DbConnectSqlClient.GetRecordCount(" FROM sys.Tables WHERE  Type = N'U' AND Name = N'vehiclestatus'") == 0)
            {
                // Seeds seven statuses in order, so the identity gives None=1, Original=2 and so
                // on up to Online=7. Stored ids depend on this insert order.
                FormQuery = @"CREATE TABLE vehiclestatus (
			Id INTEGER NOT NULL IDENTITY(1,1) PRIMARY KEY,
			sname VARCHAR(64));
INSERT INTO vehiclestatus (sname) VALUES('None');
INSERT INTO vehiclestatus (sname) VALUES('Original');
INSERT INTO vehiclestatus (sname) VALUES('Xerox');
INSERT INTO vehiclestatus (sname) VALUES('Dealer');
INSERT INTO vehiclestatus (sname) VALUES('Post');
INSERT INTO vehiclestatus (sname) VALUES('Return');
INSERT INTO vehiclestatus (sname) VALUES('Online');";
                DbConnectSqlClient.ExecuteQuery(FormQuery, "Vehicle Status Table Created");
            }
            //VEHICLE
            if (DbConnectSqlClient.GetRecordCount(" FROM sys.Tables WHERE  Type = N'U' AND Name = N'vehicle'") == 0)
            {
                // Id is a caller-supplied VARCHAR(32) key. The DATE columns (dtpermit, dttax,
                // gtax, ptax, regdt and others) keep only the day. rc, pc, ic, ms, fc and tax are
                // short VARCHAR(15) fields, separate from those date columns.
                FormQuery = @"CREATE TABLE vehicle (
			Id VARCHAR(32) PRIMARY KEY,
			v1 VARCHAR(20),
			v2 VARCHAR(20),
			vehicle_no VARCHAR(32),
			owner VARCHAR(32),
			engine VARCHAR(35),
			chassis VARCHAR(35),
			trollyno VARCHAR(35),
			model VARCHAR(32),
			permit VARCHAR(32),
			dtpermit DATE,
			meter VARCHAR(32),
			dtmeter DATE,
			dttax DATE,
			taxno VARCHAR(32),
			fitness VARCHAR(35),
			dtfitness DATE,
			icname VARCHAR(40),
			icno VARCHAR(35),
			icdt DATE,
			vtype VARCHAR(32),
			rtozone VARCHAR(32),
			hpc VARCHAR(32),
			regdt DATE,
			bcolor VARCHAR(32),
			rc VARCHAR(15),
			pc VARCHAR(15),
			ic VARCHAR(15),
			ms VARCHAR(15),
			fc VARCHAR(15),
			tax VARCHAR(15),
			gtax DATE,
			ptax DATE,
			note1 VARCHAR(64),
			newused INTEGER,
			hpdone INTEGER,
			edate DATETIME ,
			userid VARCHAR(32),
			agdoc VARCHAR(32),
			todone INTEGER,
			hpa VARCHAR(32),
			ExtraKey INTEGER,
			TR INTEGER);";
                DbConnectSqlClient.ExecuteQuery(FormQuery, "VEHICLE Table Created");
            }

            //ADDRESS
            if (DbConnectSqlClient.GetRecordCount(" FROM sys.Tables WHERE  Type = N'U' AND Name = N'address'") == 0)
            {
                // Apart from id, which PRIMARY KEY makes NOT NULL, no column is required, so a row
                // can be inserted with only an id. age, category, since and blacklist are INTEGER,
                // dob is DATE and edate is DATETIME.
                FormQuery = @"CREATE TABLE address (
			id VARCHAR(32) PRIMARY KEY,
			aname VARCHAR(40),
			so VARCHAR(4),
			father VARCHAR(40),
			houseno VARCHAR(35), 
			address VARCHAR(255),
			city VARCHAR(35),
			state VARCHAR(35),
			surveyno VARCHAR(64),
			taluq VARCHAR(64),
			district VARCHAR(64),
			zipcode VARCHAR(35),
			area VARCHAR(35),
			ph1 VARCHAR(35),
			ph2 VARCHAR(35),
			mobile VARCHAR(35),
			age INTEGER,
			v_no VARCHAR(64),
			sex VARCHAR(15),
			owork VARCHAR(64),
			bankname VARCHAR(32),
			bankbranch VARCHAR(32),
			bankno VARCHAR(32),
			properties VARCHAR(32),
			pvalue VARCHAR(32),
			village VARCHAR(256),
			income VARCHAR(32),
			itno VARCHAR(32),
			tinno VARCHAR(32),
			intro VARCHAR(32),
			category INTEGER,
			ownhouse VARCHAR(20),
			driving VARCHAR(32),
			voter VARCHAR(32),
			rasanno VARCHAR(32),
			uniqueid VARCHAR(32),
			email VARCHAR(35),
			dob DATE,
			ifsc VARCHAR(32),
			since INTEGER,
			anote VARCHAR(255),
			mother VARCHAR(32),
			spouse VARCHAR(32),
			edate DATETIME,
			userid VARCHAR(20),
			blacklist INTEGER,
			location VARCHAR(40),
			language VARCHAR(32),
			mail VARCHAR(100));";
                DbConnectSqlClient.ExecuteQuery(FormQuery, "ADDRESS Table Created");
            }


            //VACCOUNT

            if (DbConnectSqlClient.GetRecordCount(" FROM sys.Tables WHERE  Type = N'U' AND Name = N'vaccount'") == 0)
            {
                // Only RspEmi, Rspsecu, RspDoc and status carry DEFAULT 0, so an INSERT that omits
                // them stores 0, while every other omitted column stores NULL. dueint, fixint,
                // hlint and dimint are DECIMAL(14,2). MonthPassed and cdeposit are SMALLINT, which
                // is capped at 32767.
                FormQuery = @"CREATE TABLE vaccount (
			id VARCHAR(32) PRIMARY KEY,
			vname VARCHAR(64),
			vehicle VARCHAR(32),
			baddress VARCHAR(32),
			gurantor VARCHAR(32),
			gurantor2 VARCHAR(32),
			gurantor3 VARCHAR(32),
			driver VARCHAR(32),
			dealer VARCHAR(32),
			agdate DATE,
			commance DATE,
			ins1 INTEGER,
			ins2 INTEGER,
			ins3 INTEGER,
			month1 INTEGER,
			month2 INTEGER,
			month3 INTEGER,
			dueint DECIMAL(14,2),
			fixint DECIMAL(14,2),
			hlint DECIMAL(14,2),
			anote TEXT,
			remark VARCHAR(100) ,
			method INTEGER,
			hpadt DATE,
			downpay INTEGER,
			finance INTEGER,
			hpc INTEGER,
			insurance INTEGER,
			contract VARCHAR(32),
			foliono VARCHAR(32),
			dimint DECIMAL(14,2),
			tic BIT,
			mode VARCHAR(32),
			cheques VARCHAR(64),
			cdeposit smallint,
			transfer BIT,
			skipmnt INTEGER ,
			soldTo VARCHAR(32),
			soldDt DATE,
			stime INTEGER,
			timeupto DATE,
			seized INTEGER,
			aclosed BIT,
			addgiven VARCHAR(32),
			MonthPassed SMALLINT ,
			Dues INTEGER ,
			ReceivedAmt DECIMAL(14,2) ,
			LastReceived DATE,
			Dueupto DATE,
			AgExpiry DATE ,
			TotalDue INTEGER ,
			HLamt INTEGER,
			HLupto DATE,
			edate DATETIME,
			userid VARCHAR(32) ,
			tuser VARCHAR(32) ,
			RspEmi DECIMAL(14,2) DEFAULT 0 , 
			Rspsecu DECIMAL(14,2) DEFAULT 0 ,
			RspDoc INTEGER DEFAULT 0,
			CloseDt DATE ,
			cnote VARCHAR(64),
			status Integer DEFAULT 0,
			seizeddt DATE ,
			Guarage VARCHAR(32),
			snote VARCHAR(100)); ";
                // The trailing space after the semicolon in the batch text does not affect
                // execution.
                DbConnectSqlClient.ExecuteQuery(FormQuery, "VehicleAccount Table Created");
            }

            //VVOUCHER
            if (DbConnectSqlClient.GetRecordCount(" FROM sys.Tables WHERE  Type = N'U' AND Name = N'vvoucher'") == 0)
            {
                // Most amounts (iamt, damt, hamt, ipaid, discount and the p-prefixed columns) are
                // INTEGER and hold whole numbers only. dlastamt, hlastamt, emiamt1 to emiamt3, doc
                // and spayment are DECIMAL(14,2). The emino, emidt and emiamt columns come in
                // three numbered sets, so one row holds at most three of them.
                FormQuery = @"CREATE TABLE vvoucher (
			id VARCHAR(32) PRIMARY KEY ,
			vchno VARCHAR(32) ,
			vdate DATE,
			acno VARCHAR(32) ,
			mode VARCHAR(32) ,
			iamt INTEGER ,
			damt INTEGER,
			hamt INTEGER,
			dueint INTEGER,
			ipaid INTEGER,
			bounce BIT,
			vchtype INTEGER,
			note VARCHAR(150) ,
			chqno VARCHAR(64) ,
			dlastdt DATE,
			dlastamt DECIMAL(14,2),
			hlastdt DATE,
			hlastamt DECIMAL(14,2),
			rhpa INTEGER,
			loss INTEGER,
			aclose BIT,
			aint INTEGER,
			discount INTEGER,
			piamt INTEGER ,
			pdamt INTEGER,
			phamt INTEGER,
			seizing INTEGER,
			emino1 INTEGER,
			emidt1 DATE,
			emiamt1 DECIMAL(14,2),
			emino2 INTEGER,
			emidt2 DATE,
			emiamt2 DECIMAL(14,2),
			emino3 INTEGER,
			emidt3 DATE,
			emiamt3 DECIMAL(14,2),
			edate DATETIME ,
			userid VARCHAR(32),
			doc DECIMAL(14,2),
			spayment DECIMAL(14,2));";
                DbConnectSqlClient.ExecuteQuery(FormQuery, "Vehicle Voucher Table Created");
            }


            //SEIZING
            if (DbConnectSqlClient.GetRecordCount(" FROM sys.Tables WHERE  Type = N'U' AND Name = N'seizing'") == 0)
            {
                // Each row has a first set of columns (sdate, mode, Amount, userid) and an
                // r-prefixed set (rdate, rmode, ramount, rnote, ruserid) that stays NULL until
                // something writes it. Pamount is INTEGER, while Amount and ramount keep two
                // decimals.
                FormQuery = @"CREATE TABLE seizing (
			id VARCHAR(32) PRIMARY KEY ,
			Token VARCHAR(32) ,
			sdate DATE,
			acno VARCHAR(32) ,
			snote VARCHAR(64) ,
			gurage VARCHAR(32) ,
			sname VARCHAR(32),
			Pamount INTEGER,
			mode VARCHAR(32),
			Amount DECIMAL(14, 2),
			edate DATETIME ,
			userid VARCHAR(20),
			rdate DATE,
			rmode VARCHAR(32),
			ramount DECIMAL(14, 2) ,
			rnote VARCHAR(64),
			ruserid VARCHAR(20));";
                DbConnectSqlClient.ExecuteQuery(FormQuery, "Seizing Table Created");
            }

            //REAGREEMENT
            if (DbConnectSqlClient.GetRecordCount(" FROM sys.Tables WHERE  Type = N'U' AND Name = N'ReAg'") == 0)
            {
                // Amount is INTEGER. hirer, dealer, g1 to g3 and driver are VARCHAR(32) text with
                // no enforced link to other tables.
                FormQuery = @"CREATE TABLE ReAg (
			id VARCHAR(32) PRIMARY KEY ,
			adate DATE,
			acno VARCHAR(32) ,
			hirer VARCHAR(32) ,
			dealer VARCHAR(32) ,
			g1 VARCHAR(32) ,
			g2 VARCHAR(32),
			g3 VARCHAR(32),
			driver VARCHAR(32),
			mode VARCHAR(32),
			Amount INTEGER,
			edate DATETIME ,
			userid VARCHAR(20));";
                DbConnectSqlClient.ExecuteQuery(FormQuery, "ReAgreement Table Created");
            }

            //CONTINUE
            if (DbConnectSqlClient.GetRecordCount(" FROM sys.Tables WHERE  Type = N'U' AND Name = N'FContinue'") == 0)
            {
                // cmonth and Amount are INTEGER; emidt and cdate keep only the day.
                FormQuery = @"CREATE TABLE FContinue (
			id VARCHAR(32) PRIMARY KEY ,
			cdate DATE,
			acno VARCHAR(32) ,
			cmonth INTEGER ,
			emidt DATE ,
			cnote VARCHAR(40) ,
			mode VARCHAR(32),
			Amount INTEGER,
			edate DATETIME ,
			userid VARCHAR(20));";
                DbConnectSqlClient.ExecuteQuery(FormQuery, "Continue Table Created");
            }

            //FINANCELINK
            if (DbConnectSqlClient.GetRecordCount(" FROM sys.Tables WHERE  Type = N'U' AND Name = N'financelink'") == 0)
            {
                // Uses an identity key, unlike most tables in this method. company and account are
                // VARCHAR(32), while voucher is INTEGER.
                FormQuery = @"CREATE TABLE financelink (
			Id INTEGER NOT NULL IDENTITY(1,1) PRIMARY KEY,
			company VARCHAR(32) ,
			account VARCHAR(32) ,
			vchname VARCHAR(32) ,
			voucher INTEGER );";
                DbConnectSqlClient.ExecuteQuery(FormQuery, "FINANCE VOUCHER LINK Table Created");
            }

            //WorkTASK
            if (DbConnectSqlClient.GetRecordCount(" FROM sys.Tables WHERE  Type = N'U' AND Name = N'WTask'") == 0)
            {
                // id is a caller-supplied VARCHAR(32) key. fclose is a BIT with no default, so it
                // stays NULL when an insert leaves it out.
                FormQuery = @"CREATE TABLE WTask (
			id VARCHAR(32) PRIMARY KEY ,
			Title VARCHAR(40) ,
			vehicle VARCHAR(32) ,
			aname VARCHAR(32) ,
			tdate DATE ,
			wtask VARCHAR(255) ,
			tnote VARCHAR(255) ,
			Pamount INTEGER,
			fstatus VARCHAR(32) ,
			fclose BIT,
			userid VARCHAR(20),
			AcType VARCHAR(32),
			sno VARCHAR(32),
			VchType VARCHAR(32));";
                DbConnectSqlClient.ExecuteQuery(FormQuery, "WORK TASK Table Created");
            }


            //TaskVch
            if (DbConnectSqlClient.GetRecordCount(" FROM sys.Tables WHERE  Type = N'U' AND Name = N'TaskVch'") == 0)
            {
                // receive and paid are separate INTEGER columns, so each row stores whole amounts
                // only.
                FormQuery = @"CREATE TABLE TaskVch (
			Id INTEGER NOT NULL IDENTITY(1,1) PRIMARY KEY,
			vdate DATE ,
			mode VARCHAR(32) ,
			receive INTEGER ,
			paid INTEGER ,
			vnote VARCHAR(255) ,
			wtask VARCHAR(255),
			userid VARCHAR(20),
			sno VARCHAR(32),
			acname VARCHAR(32));";
                DbConnectSqlClient.ExecuteQuery(FormQuery, "WORK TASKVch Table Created");
            }

            //MSETTING
            if (DbConnectSqlClient.GetRecordCount(" FROM sys.Tables WHERE  Type = N'U' AND Name = N'msetting'") == 0)
            {
                // Seeds three rows with ids 1 to 3. All three have itype 0, relief 5, mdays 30,
                // cmonth 0 and plusint 0, and they differ only in mname and S1 ('4', '2', '2'). S2
                // to S10 stay NULL. mname has no UNIQUE constraint, so nothing stops a second row
                // with the same name.
                FormQuery = @"CREATE TABLE msetting (
			Id INTEGER NOT NULL IDENTITY(1,1) PRIMARY KEY,
			mname VARCHAR(20) ,
			itype INTEGER ,
			relief INTEGER ,
			mdays INTEGER ,
			cmonth INTEGER,
			plusint INTEGER,
			S1 VARCHAR(20),
			S2 VARCHAR(20),
			S3 VARCHAR(20),
			S4 VARCHAR(20),
			S5 VARCHAR(20),
			S6 VARCHAR(20),
			S7 VARCHAR(20),
			S8 VARCHAR(30),
			S9 VARCHAR(30),
			S10 VARCHAR(30)) ;
			INSERT INTO msetting (mname,itype,relief,mdays,cmonth,plusint,S1) VALUES('FINANCE',0,5,30,0,0,'4') ;
			INSERT INTO msetting (mname,itype,relief,mdays,cmonth,plusint,S1) VALUES('PAWNINTEREST',0,5,30,0,0,'2') ;
			INSERT INTO msetting (mname,itype,relief,mdays,cmonth,plusint,S1) VALUES('DIMINISING',0,5,30,0,0,'2') ;";
                DbConnectSqlClient.ExecuteQuery(FormQuery, "Module Setting Table Created");
            }

            //Cheque
            if (DbConnectSqlClient.GetRecordCount(" FROM sys.Tables WHERE  Type = N'U' AND Name = N'Cheque'") == 0)
            {
                // Bounce and Posted are BIT columns with no default, so they stay NULL when an
                // insert omits them. CAmt is INTEGER.
                FormQuery = @"CREATE TABLE Cheque (
			Id INTEGER NOT NULL IDENTITY(1,1) PRIMARY KEY,
			AcNo VARCHAR(32) ,
			CDate DATE ,
			DDate DATE ,
			Cno VARCHAR(32) ,
			CAmt INTEGER ,
			Bank VARCHAR(64) ,
			Mode VARCHAR(32) ,
			Bounce BIT,
			Posted BIT,
			Userid VARCHAR(32) );";
                DbConnectSqlClient.ExecuteQuery(FormQuery, "Cheque Voucher Table Created");
            }

        }
        //Dealing 
        public static void DealingCreatetable()
        {
            // Creates Dealing, DVchType and DVoucher with the same skip-if-present check. Only
            // DVchType gets seed rows.
            string FormQuery;

            //DEALING
            if (DbConnectSqlClient.GetRecordCount(" FROM sys.Tables WHERE  Type = N'U' AND Name = N'Dealing'") == 0)
            {

                // id and VehicleId are both VARCHAR(32), and nothing apart from the id key is NOT
                // NULL. Most of the p- and s-prefixed columns are INTEGER, so they store whole
                // numbers. pnote and snote use TEXT, which cannot be compared with = in SQL Server
                // queries.
                FormQuery = @"CREATE TABLE Dealing (
			id VARCHAR(32) PRIMARY KEY ,
			Vehicle VARCHAR(32) ,
			Model VARCHAR(32) ,
			Chassis VARCHAR(32) ,
			Engine VARCHAR(32) ,
			pdt DATE ,
			pfname VARCHAR(32) ,
			pint INTEGER ,
			pagdt DATE ,
			pfinance INTEGER,
			pemi INTEGER ,
			pfotherbal INTEGER ,
			pfbal INTEGER ,
			prate INTEGER ,
			pfitness INTEGER ,
			ppermit INTEGER ,
			podoc INTEGER ,
			powner INTEGER ,
			pechallan INTEGER ,
			pfinamt INTEGER ,
			ppaid INTEGER ,
			ptopay INTEGER ,
			psetcomm INTEGER ,
			pcomm INTEGER ,
			seller VARCHAR(32) ,
			pdealer VARCHAR(32) ,
			poname VARCHAR(32) ,
			pgname VARCHAR(32) ,
			sdt DATE ,
			sfname VARCHAR(32) ,
			sfagdt DATE ,
			sfinance INTEGER ,
			sag INTEGER ,
			sfinamt INTEGER ,
			srate INTEGER ,
			sfitness INTEGER ,
			spermit INTEGER ,
			sotherdoc INTEGER ,
			sowner VARCHAR(32) ,
			sechallan INTEGER ,
			storeceive INTEGER ,
			ssetcomm INTEGER ,
			sname VARCHAR(32) ,
			sdealer VARCHAR(32) ,
			sgname VARCHAR(32) ,
			tpurchase INTEGER ,
			tsale INTEGER ,
			sffitness INTEGER ,
			sfpermit INTEGER ,
			sfodoc INTEGER ,
			sfowner INTEGER ,
			sfechallan INTEGER ,
			sftransfer INTEGER ,
			stransfer INTEGER ,
			pc INTEGER ,
			ic INTEGER ,
			fc INTEGER ,
			tx INTEGER ,
			owner INTEGER ,
			sfag INTEGER ,
			hpdone BIT ,
			payout INTEGER ,
			pnote TEXT ,
			snote TEXT ,
			aclose BIT ,
			balfromfin INTEGER ,
			gurage VARCHAR(32) ,
			profit INTEGER ,
			actype INTEGER ,
			echallan INTEGER ,
			transfer INTEGER ,
			company INTEGER ,
			folio VARCHAR(32) ,
			booking INTEGER ,
			seized INTEGER ,
			addgiven VARCHAR(32) ,
			VehicleId VARCHAR(32)) ;";
                DbConnectSqlClient.ExecuteQuery(FormQuery, "Dealing Table Created");
            }

            //DVCHTYPE
            if (DbConnectSqlClient.GetRecordCount(" FROM sys.Tables WHERE  Type = N'U' AND Name = N'DVchType'") == 0)
            {

                // Seeds eighteen names in order, giving ids 1 ('Purchase Customer') through 18
                // ('Seizing'). ptype is never set by the seed and stays NULL. The final INSERT has
                // no trailing semicolon, which SQL Server accepts at the end of a batch.
                FormQuery = @"CREATE TABLE DVchType (
			Id INTEGER NOT NULL IDENTITY(1,1) PRIMARY KEY,
			pname VARCHAR(32) ,
			ptype INTEGER );
			INSERT INTO DVchType (pname) VALUES('Purchase Customer');	
			INSERT INTO DVchType (pname) VALUES('Purchase Commission');
			INSERT INTO DVchType (pname) VALUES('Purchase Financier');
			INSERT INTO DVchType (pname) VALUES('Repair');	
			INSERT INTO DVchType (pname) VALUES('Other');	
			INSERT INTO DVchType (pname) VALUES('Sales Financier');
			INSERT INTO DVchType (pname) VALUES('Sale Commission');
			INSERT INTO DVchType (pname) VALUES('Sale Customer');
			INSERT INTO DVchType (pname) VALUES('Permit Renewal');
			INSERT INTO DVchType (pname) VALUES('Insurance');
			INSERT INTO DVchType (pname) VALUES('Fitness');
			INSERT INTO DVchType (pname) VALUES('Tax');
			INSERT INTO DVchType (pname) VALUES('Echallan');
			INSERT INTO DVchType (pname) VALUES('Transfer');
			INSERT INTO DVchType (pname) VALUES('Owner');
			INSERT INTO DVchType (pname) VALUES('Office Expences') ;
			INSERT INTO DVchType (pname) VALUES('Booking' ) ;
			INSERT INTO DVchType (pname) VALUES('Seizing' ) ";
                DbConnectSqlClient.ExecuteQuery(FormQuery, "Dealing Vch Type Table Created");
            }

            //DVOUCHER
            if (DbConnectSqlClient.GetRecordCount(" FROM sys.Tables WHERE  Type = N'U' AND Name = N'DVoucher'") == 0)
            {

                // Id is a caller-supplied VARCHAR(32) key. vtype and account are INTEGER with no
                // foreign key. receive, payment and interest hold whole numbers, and intupto is a
                // DATE.
                FormQuery = @"CREATE TABLE DVoucher (
			Id VARCHAR(32) PRIMARY KEY  ,
			vdate DATE ,
			vehicle VARCHAR(32) ,
			vtype INTEGER ,
			mode  VARCHAR(32),
			receive  INTEGER ,
			payment  INTEGER ,
			anote VARCHAR(100) ,
			interest  INTEGER ,
			intupto DATE ,
			account  INTEGER ,
			userid VARCHAR(20) ,
			edited DATETIME );";
                DbConnectSqlClient.ExecuteQuery(FormQuery, "Dealing Voucher Table Created");
            }
        }
        //Pawning 
        public static void PawnCreatetable()
        {
            // Creates Pawn, PawnStock, PawnItem and PawnVch. None of them is seeded, so all four
            // start empty.
            string FormQuery;
            //PAWN
            if (DbConnectSqlClient.GetRecordCount(" FROM sys.Tables WHERE  Type = N'U' AND Name = N'Pawn'") == 0)
            {
                // Id is a caller-supplied VARCHAR(32) key. Intrate is DECIMAL(6,2), so it holds up
                // to 9999.99. Timeupto, Itype and Ctype are SMALLINT, which is capped at 32767.
                FormQuery = @"CREATE TABLE Pawn (
			Id VARCHAR(32) PRIMARY KEY ,
			Receipt VARCHAR(32) ,
			Address VARCHAR(32) ,
			Intrate DECIMAL(6,2) ,
			Pdate DATE ,
			Amount INTEGER ,
			Note VARCHAR(100) ,
			Sold BIT ,
			Timeupto SMALLINT ,
			GoldType VARCHAR(32) ,
			Itype SMALLINT ,
			Ctype SMALLINT ,
			Ref VARCHAR(64) ,
			ACLOSE BIT ,
			Userid VARCHAR(20) ,
			Edited DATETIME );";
                DbConnectSqlClient.ExecuteQuery(FormQuery, "Pawn Table Created");
            }
            //PawnStock
            if (DbConnectSqlClient.GetRecordCount(" FROM sys.Tables WHERE  Type = N'U' AND Name = N'PawnStock'") == 0)
            {
                // PawnNo is VARCHAR(64), while Pawn.Id is VARCHAR(32), and no foreign key links
                // them. Gwt, Nwt and Pwt are DECIMAL(8,2), up to 999999.99. Purity and Qty are
                // SMALLINT.
                FormQuery = @"CREATE TABLE PawnStock (
			Id INTEGER NOT NULL IDENTITY(1,1) PRIMARY KEY,
			PawnNo VARCHAR(64) ,
			PName VARCHAR(64) ,
			Qty SMALLINT ,
			Gwt DECIMAL(8,2) ,
			Nwt DECIMAL(8,2) ,
			Purity SMALLINT ,
			Pwt DECIMAL(8,2) ,
			Note VARCHAR(255) );";
                DbConnectSqlClient.ExecuteQuery(FormQuery, "Pawn Stock Table Created");
            }
            //PawnStockItem
            if (DbConnectSqlClient.GetRecordCount(" FROM sys.Tables WHERE  Type = N'U' AND Name = N'PawnItem'") == 0)
            {
                // Holds only an identity id and a name. PawnStock.PName has the same VARCHAR(64)
                // type, but nothing links the two.
                FormQuery = @"CREATE TABLE PawnItem (
			Id INTEGER NOT NULL IDENTITY(1,1) PRIMARY KEY,
			PName VARCHAR(64) );";
                DbConnectSqlClient.ExecuteQuery(FormQuery, "Pawn Stock ITEM Table Created");
            }
            //PawnVoucher
            if (DbConnectSqlClient.GetRecordCount(" FROM sys.Tables WHERE  Type = N'U' AND Name = N'PawnVch'") == 0)
            {
                // Payment, Receive and Interest are INTEGER, so only whole amounts are stored.
                // VDate keeps only the day, while Edited is DATETIME.
                FormQuery = @"CREATE TABLE PawnVch (
			Id INTEGER NOT NULL IDENTITY(1,1) PRIMARY KEY,
			PawnNo VARCHAR(64) ,
			VDate DATE ,
			Payment INTEGER ,
			Receive INTEGER ,
			Interest INTEGER ,
			Mode VARCHAR(64) ,
			Note VARCHAR(255),
			Userid VARCHAR(64) ,
			Edited DATETIME );";
                // This is the last step of the method; a PawnVch table that already exists is left
                // as it is.
                DbConnectSqlClient.ExecuteQuery(FormQuery, "Pawn Voucher Table Created");
            }
        }
    }

}
