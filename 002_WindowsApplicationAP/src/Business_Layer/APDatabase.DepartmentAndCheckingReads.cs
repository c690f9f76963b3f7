/*
 * Reads department and checking-account rows through a new MyDatabaseContext built from
 * connectionString and copies them into MainDepartments and MainCheckingAccounts objects. Each
 * method stores its context in the shared db field and replaces whatever was there, so later code
 * that uses db sees the context made by the last call here. Errors are shown in a message box
 * rather than thrown, so callers get the method's starting value back instead of an exception.
 */
using WELSANOR.Bases;
using C1.Win.C1Input;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using System.Data;

namespace WindowsApplication_AP.Business_Layer
{
    partial class APDatabase
    {        
        /// <summary>
        /// Returns the department whose Id equals id. When no row matches, FirstOrDefault sets r to
        /// null, while a database error leaves the newly constructed empty object in r.
        /// </summary>
        public MainDepartments readMainDepartments(long id)
        {
            MainDepartments r = new MainDepartments();

            try
            {
                db = new MyDatabaseContext(connectionString);
                r = db.Main_Departments.Where(x => x.Id == id).Select(a => new MainDepartments
                {
                    departmentID = a.DepartmentID,
                    departmentName = a.DepartmentName,
                    id = a.Id
                }

                    ).FirstOrDefault();

            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Database Error");
            }

            return r;
        }

        /// <summary>
        /// Returns every department row as a list. On error the empty list is returned, so callers
        /// cannot tell a failure from an empty table.
        /// </summary>
        public List<MainDepartments> readMainDepartments()
        {
            List<MainDepartments> r = new List<MainDepartments>();

            try
            {
                db = new MyDatabaseContext(connectionString);
                r = db.Main_Departments.Select(a => new MainDepartments
                {
                    departmentID = a.DepartmentID,
                    departmentName = a.DepartmentName,
                    id = a.Id
                }

                    ).ToList();

            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Database Error");
            }

            return r;
        }


        public List<MainCheckingAccounts> readMainCheckingAccounts()
        {
            List<MainCheckingAccounts> r = new List<MainCheckingAccounts>();

            try
            {
                db = new MyDatabaseContext(connectionString);
                // Nullable columns such as LastCheckNumber, IdChartOfAccounts and the check flags
                // are coalesced to 0 or false, so a missing value reads as zero or off.
                r = db.Main_CheckingAccounts.Select(a => new MainCheckingAccounts
                {
                    bankName = a.BankName,
                    lastCheckNumber = a.LastCheckNumber ?? 0,
                    routingNumber = a.RoutingNumber,
                    accountNumber = a.AccountNumber,
                    id = a.Id,
                    idChartOfAccounts = a.IdChartOfAccounts ?? 0,
                    oldAccountID = a.OldAccountID,
                    accountBalance = (decimal)a.AccountBalance,
                    checkMICR = a.CheckMICR ?? false,
                    checkPrintDollarSign = a.CheckPrintDollarSign ?? false,
                    checkFormatAP = (short)a.CheckFormatAP,
                    accountType = a.AccountType ?? 0,
                    glSignatureId = a.GL_SignatureID ?? 0,
                    glSpecialCheck = a.GL_SpecialCheck ?? 0,
                    bankInfo1 = a.BankInfo1,
                    bankInfo2 = a.BankInfo2,
                    bankInfo3 = a.BankInfo3,
                    bankInfo4 = a.BankInfo4,
                    compInfo1 = a.CompInfo1,
                    compInfo2 = a.CompInfo2,
                    compInfo3 = a.CompInfo3,
                    compInfo4 = a.CompInfo4
                }

                    ).ToList();

            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Database Error");
            }

            return r;
        }
    }   
}
