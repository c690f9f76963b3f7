/*
 * Reads per-company records for a setup where each company has its own folder under a shared data
 * path. Company IDs are the folder names. For one ID, PublicVariables supplies that company's
 * database path, and MyDatabaseContext opens it to read business details, 1099 types, employee
 * records or state IDs. Row-reading lookups copy fields inside a loop over the query. When several
 * rows match, the last one's values win. When none match, the caller gets the freshly constructed
 * default object. getBusinessList and checkBusiness treat an empty path from PublicVariables as
 * "no such company".
 */
namespace TorsaVan
{
    using System;
    using System.Collections.Generic;
    using System.IO;
    using System.Linq;

    partial class DataUtilities
    {
        /// <summary>
        /// Returns the folder-name IDs from getCompanyIDs; the empty list created first is
        /// replaced, not merged into.
        /// </summary>
        public List<string> getBusinessIDs()
        {
            List<string> myList = new List<string>();
            myList = getCompanyIDs();
            return myList;
        }

        /// <summary>
        /// Each name sits at the same index as its ID in the list that getCompanyIDs builds during
        /// this call.
        /// </summary>
        public List<string> getBusinessNames()
        {
            List<string> myList = new List<string>();
            myList = getCompanyNames();
            return myList;
        }

        /// <summary>
        /// Lists the immediate subdirectories of the data path and keeps only each one's final
        /// folder name. Any exception, such as a missing folder or denied access, is swallowed. The
        /// list is returned as far as it got, which may be empty.
        /// </summary>
        private List<string> getCompanyIDs()
        {
            PublicVariables myPub = new PublicVariables();
            List<string> myList = new List<string>();
            try
            {
                string myPath = myPub.GetDataPath();
                string[] mydir = Directory.GetDirectories(myPath);
                foreach (string d in mydir)
                {
                    string dx = d;
                    // With a trailing backslash, GetDirectoryName returns the folder path itself
                    // and GetFileName then takes its last segment. For example, C:\Data\C01
                    // becomes C:\Data\C01\, then C:\Data\C01, then C01.
                    dx = dx + @"\";
                    myList.Add(Path.GetFileName(Path.GetDirectoryName(dx)));
                }
            }
            catch (Exception)
            {
            }
            return myList;
        }

        /// <summary>
        /// Opens each company's database in turn through getCompanyName. There is no try/catch
        /// here, so a failure for one company aborts the whole list.
        /// </summary>
        private List<string> getCompanyNames()
        {
            List<string> myList = new List<string>();
            List<string> myCompanies = new List<string>();
            myCompanies = getCompanyIDs();
            List<string> x = new List<string>();
            foreach (string stringx in myCompanies)
            {
                x.Add(getCompanyName(stringx));
            }
            return x;
        }

        /// <summary>
        /// Returns the BusinessName of the last Main_BusinessInfo row, or "" if the table has no
        /// rows. A null BusinessName throws on ToString.
        /// </summary>
        private string getCompanyName(string cmpId)
        {
            string myName = "";
            PublicVariables pbv = new PublicVariables(cmpId);
            string metPath = pbv.GetPath();
            MyDatabaseContext metcontext = new MyDatabaseContext(metPath);
            var metItems = from met in metcontext.Main_BusinessInfo
                           select met;
            foreach (var my in metItems)
            {
                myName = my.BusinessName.ToString();
            }
            return myName;
        }

        /// <summary>
        /// Builds full BusinessInfo only for folders whose ID resolves to a non-empty database
        /// path. Other folders are silently skipped, so this list can be shorter than
        /// getBusinessIDs.
        /// </summary>
        public List<BusinessInfo> getBusinessList()
        {
            List<string> myList = new List<string>();
            myList = getCompanyIDs();
            List<BusinessInfo> myBusinessList = new List<BusinessInfo>();
            foreach (string stringx in myList)
            {
                if (checkBusiness(stringx))
                {
                    myBusinessList.Add(getBusinessInfo(stringx));
                }
            }
            return myBusinessList;
        }

        /// <summary>
        /// Returns each distinct Type1099 recorded for the given year among rows whose Corrected
        /// flag is not true. An ID with an empty path yields an empty list without touching any
        /// database.
        /// </summary>
        public List<string> get1099List(string cmpId, int year)
        {
            List<string> myList = new List<string>();
            PublicVariables pbv = new PublicVariables(cmpId);
            string myPath = pbv.GetPath();
            if (myPath != "")
            {
                MyDatabaseContext dbContext = new MyDatabaseContext(myPath);
                var dbItems = from db in dbContext.Main_1099
                              where (db.Year == year) && (db.Corrected != true)
                              select new { db.Type1099 };
                // Grouping runs in memory after ToList, and FirstOrDefault keeps one entry per
                // type. LINQ to Objects groups in order of first appearance, so the result follows
                // the order in which the query returned the rows.
                var distinctItems = from db in dbItems.ToList()
                                    group db by db.Type1099 into grp
                                    select grp.FirstOrDefault();
                foreach (var db in distinctItems.ToList())
                {
                    myList.Add(db.Type1099);
                }
            }
            return myList;
        }

        /// <summary>
        /// Matches on the row key Id, not on the EmpID column; EmpID is only copied out. If no row
        /// matches, a default EmployeeInfo is returned. The path is used without an empty check,
        /// unlike getBusinessInfo.
        /// </summary>
        public EmployeeInfo getEmployeeInfo(string cmpId, long EmpID)
        {
            EmployeeInfo empInfo = new EmployeeInfo();
            PublicVariables pbv = new PublicVariables(cmpId);
            string myPath = pbv.GetPath();
            MyDatabaseContext dbContext = new MyDatabaseContext(myPath);
            var dbItems = from db in dbContext.PR_EmployeeInfo
                          where db.Id == EmpID
                          select db;
            foreach (var db in dbItems)
            {
                empInfo.EmpID = db.EmpID;
                empInfo.LName = db.LName ;
                empInfo.FName = db.FName;
                empInfo.MInitial = db.MInitial;
                empInfo.SSN = db.SSN;
                // Nullable columns read with .Value throw InvalidOperationException when the
                // column is null. Only DeptID, DirectDeposit, LocalID, OLocalID, EICAmount and
                // AlternateAccount are checked first.
                empInfo.EmpType = db.EmpType.Value;
                // A null department becomes 0 and a null direct-deposit flag becomes false, so
                // these two always receive an explicit value.
                if (db.DeptID != null) empInfo.DeptID = (int)db.DeptID.Value; else empInfo.DeptID = 0;
                empInfo.Class = db.Class.Value;
                empInfo.DateHired = db.DateHired;
                empInfo.DateOfLastRaise = db.DateOfLastRaise;
                empInfo.DateOfTermination = db.DateOfTermination;
                empInfo.DateOfBirth = db.DateOfBirth;
                if (db.DirectDeposit != null) empInfo.DirectDeposit = db.DirectDeposit.Value; else empInfo.DirectDeposit = false;
                empInfo.FWT = db.FWT.Value;
                empInfo.FICA = db.FICA.Value;
                empInfo.FUTA = db.FUTA.Value;
                empInfo.MED = db.MED.Value;
                empInfo.SWT = db.SWT.Value;
                empInfo.SDI = db.SDI.Value;
                empInfo.SUI = db.SUI.Value;
                empInfo.Local = db.Local.Value;
                empInfo.OLocal = db.OLocal.Value;
                empInfo.WC = db.WC.Value;
                empInfo.EIC = db.EIC.Value;
                empInfo.XFWT = db.XFWT.Value;
                empInfo.XSWT = db.XSWT.Value;
                empInfo.XLocal = db.XLocal.Value;
                empInfo.XOLocal = db.XOLocal.Value;
                empInfo.PayPeriod = db.PayPeriod.Value;
                empInfo.FedExempt = db.FedExempt.Value;
                empInfo.FWTFixedAmount = db.FWTFixedAmount.Value;
                empInfo.FWTValue = (int)db.FWTValue.Value;
                empInfo.FWTType = db.FWTType.Value;
                empInfo.StateExempt = db.StateExempt.Value;
                empInfo.SWTFixedAmount = db.SWTFixedAmount.Value;
                empInfo.SWTValue = (int)db.SWTValue.Value;
                empInfo.SWTType = db.SWTType.Value;
                // When LocalID, OLocalID or AlternateAccount is null, the property keeps whatever
                // EmployeeInfo's constructor gave it.
                if (db.LocalID != null) empInfo.LocalID = db.LocalID.Value;
                if (db.OLocalID != null) empInfo.OLocalID = db.OLocalID.Value;
                // The two checks together make EICAmount the truncated integer value when present
                // and 0 when null.
                if (db.EICAmount != null) empInfo.EICAmount = (int)db.EICAmount.Value;
                if (db.EICAmount == null) empInfo.EICAmount = 0;
                empInfo.WCRate = (int)db.WCRate.Value;
                if (db.AlternateAccount != null) empInfo.AlternateAccount = db.AlternateAccount.Value;
                empInfo.ExemptTipCredit = db.ExemptTipCredit.Value;
                empInfo.W2_1 = db.W2_1.Value;
                empInfo.W2_2 = db.W2_2.Value;
                empInfo.W2_3 = db.W2_3.Value; 
                empInfo.AddCode1 = db.AddCode1;
                empInfo.AddCode2 = db.AddCode2;
                empInfo.Memo = db.Memo;
                empInfo.id = db.Id;
                empInfo.Male = db.Male.Value;
                empInfo.StateCode = db.StateCode;
                empInfo.StateOtherCode = db.StateOtherCode;
                empInfo.SUICode = db.SUICode;
                empInfo.idAddress = db.IdAddress.Value;
                empInfo.BusinessName = db.BusinessName;
                empInfo.FederalID = db.FederalID; 
                empInfo.FederalMaritalStatus = db.FederalMaritalStatus.Value;
                empInfo.StateMaritalStatus = db.StateMaritalStatus.Value;
                empInfo.BoxFor1099 = db.BoxFor1099;
                empInfo.EmployeeFlagInfo = db.EmployeeFlagInfo.Value;
            }
            return empInfo;
        }

        /// <summary>
        /// Only tests whether PublicVariables resolves a non-empty path for the ID; it neither
        /// opens nor verifies the database.
        /// </summary>
        public bool checkBusiness(string cmpId)
        {
            PublicVariables pbv = new PublicVariables(cmpId);
            bool myBool = false;
            string myPath = pbv.GetPath();
            if (myPath != "")
                myBool = true;
            return myBool;
        }

        /// <summary>
        /// Copies the company's Main_BusinessInfo row into a BusinessInfo. An empty path returns
        /// the default object. With several rows, the last row's values win, although a later row
        /// with a null column keeps the earlier row's value for that field.
        /// </summary>
        public BusinessInfo getBusinessInfo(string cmpId)
        {
            BusinessInfo myBus = new BusinessInfo();
            PublicVariables pbv = new PublicVariables(cmpId);
            string myPath = pbv.GetPath();
            if (myPath != "")
            {
                MyDatabaseContext dbContext = new MyDatabaseContext(myPath);
                var dbItems = from db in dbContext.Main_BusinessInfo
                              select db;
                foreach (var db in dbItems)
                {
                    // BusinessID and BusinessName are converted without null checks, so a null in
                    // either throws. Optional columns below are copied only when present.
                    myBus.BusinessId = db.BusinessID.ToString();
                    myBus.BusinessName = db.BusinessName.ToString();
                    if (db.FederalID != null) myBus.FederalId = db.FederalID.ToString();
                    if (db.OwnerName != null) myBus.OwnerName = db.OwnerName.ToString();
                    myBus.id = db.Id;
                    if (db.IdAddressInfo != null) myBus.idAddressInfo = db.IdAddressInfo.Value;
                    myBus.CustomerOwner = db.CustomerOwner;
                    if (db.ActiveCompany != null) myBus.ActiveCompany = db.ActiveCompany.Value;
                    // ChangedDate is copied under the CreateDate null check, not its own. A row
                    // with a CreateDate but no ChangedDate copies a null ChangedDate.
                    if (db.CreateDate != null) myBus.CreateDate = db.CreateDate;
                    if (db.CreateDate != null) myBus.ChangedDate = db.ChangedDate;
                    if (db.AlternativeCompanyID != null) myBus.AlternativeCompanyID = db.AlternativeCompanyID;
                    if (db.NameOfBank != null) myBus.NameOfBank = db.NameOfBank;
                    if (db.RoutingOrTransitNumber != null) myBus.RoutingOrTransitNumber = db.RoutingOrTransitNumber;
                    if (db.AccountNumber != null) myBus.AccountNumber = db.AccountNumber;
                    if (db.OverrideOriginName != null) myBus.OverrideOriginName = db.OverrideOriginName;
                    if (db.OverrideOriginNumber != null) myBus.OverrideOriginNumber = db.OverrideOriginNumber;
                    if (db.OverrideRoutingOrTransitNumber != null) myBus.OverrideRoutingOrTransitNumber = db.OverrideRoutingOrTransitNumber;
                    if (db.FederalReserveNumber != null) myBus.FederalReserveNumber = db.FederalReserveNumber;
                    if (db.EFTPSPhone != null) myBus.EFTPSPhone = db.EFTPSPhone;
                    if (db.EFTPSPin != null) myBus.EFTPSPin = db.EFTPSPin;
                    if (db.DirectDepositName != null) myBus.DirectDepositName = db.DirectDepositName;

                }
            }
            return myBus;
        }

        /// <summary>
        /// Runs the same query and field copy as getBusinessInfo, line for line, so both methods
        /// return identical results for the same ID.
        /// </summary>
        public BusinessInfo getBusinessInfoNew(string cmpId)
        {
            BusinessInfo myBus = new BusinessInfo();
            PublicVariables pbv = new PublicVariables(cmpId);
            string myPath = pbv.GetPath();
            if (myPath != "")
            {
                MyDatabaseContext dbContext = new MyDatabaseContext(myPath);
                var dbItems = from db in dbContext.Main_BusinessInfo
                              select db;
                foreach (var db in dbItems)
                {
                    myBus.BusinessId = db.BusinessID.ToString();
                    myBus.BusinessName = db.BusinessName.ToString();
                    if (db.FederalID != null) myBus.FederalId = db.FederalID.ToString();
                    if (db.OwnerName != null) myBus.OwnerName = db.OwnerName.ToString();
                    myBus.id = db.Id;
                    if (db.IdAddressInfo != null) myBus.idAddressInfo = db.IdAddressInfo.Value;
                    myBus.CustomerOwner = db.CustomerOwner;
                    if (db.ActiveCompany != null) myBus.ActiveCompany = db.ActiveCompany.Value;
                    if (db.CreateDate != null) myBus.CreateDate = db.CreateDate;
                    if (db.CreateDate != null) myBus.ChangedDate = db.ChangedDate;
                    if (db.AlternativeCompanyID != null) myBus.AlternativeCompanyID = db.AlternativeCompanyID;
                    if (db.NameOfBank != null) myBus.NameOfBank = db.NameOfBank;
                    if (db.RoutingOrTransitNumber != null) myBus.RoutingOrTransitNumber = db.RoutingOrTransitNumber;
                    if (db.AccountNumber != null) myBus.AccountNumber = db.AccountNumber;
                    if (db.OverrideOriginName != null) myBus.OverrideOriginName = db.OverrideOriginName;
                    if (db.OverrideOriginNumber != null) myBus.OverrideOriginNumber = db.OverrideOriginNumber;
                    if (db.OverrideRoutingOrTransitNumber != null) myBus.OverrideRoutingOrTransitNumber = db.OverrideRoutingOrTransitNumber;
                    if (db.FederalReserveNumber != null) myBus.FederalReserveNumber = db.FederalReserveNumber;
                    if (db.EFTPSPhone != null) myBus.EFTPSPhone = db.EFTPSPhone;
                    if (db.EFTPSPin != null) myBus.EFTPSPin = db.EFTPSPin;
                    if (db.DirectDepositName != null) myBus.DirectDepositName = db.DirectDepositName;

                }
            }
            return myBus;
        }

        /// <summary>
        /// Looks up the company's PR_StateID row for a state code and returns its SUI and SWT IDs.
        /// An unknown code returns a default StateID, and duplicate codes leave the last row's
        /// values. The path is not checked for emptiness before the context is opened.
        /// </summary>
        public StateID getStateId(string cmpId, string state)
        {
            StateID myState = new StateID();
            PublicVariables pbv = new PublicVariables(cmpId);
            string myPath = pbv.GetPath();
            MyDatabaseContext dbContext = new MyDatabaseContext(myPath);
            var dbItems = from db in dbContext.PR_StateID
                          where db.StateCode == state
                          select db;
            foreach (var db in dbItems)
            {
                myState.StateCode = db.StateCode;
                myState.SUIID = db.SUIID;
                myState.SWTID = db.SWTID;
                myState.id = db.Id;
            }

            return myState;
        }

    }
}
