/*
 * Reads records from business info, address, GL system info, check register and asset tables
 * through a MyDatabaseContext and copies their columns into plain *Table objects. Every method
 * follows the same sequence: create a context, open its connection, run a LINQ query, map the
 * columns, report any exception in a message box, then close the connection in finally. All
 * methods except the connection-string overload of readMainBusinessInfo store their context in the
 * shared dbMyDB field, so each call replaces whatever context that field held before. On failure
 * or no match, some methods return null and others return a new object with default field values,
 * as noted on each method.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using System.Data.Linq;

namespace WindowsApplication_GL.Business_Layer
{
    partial class DBase
    {
        #region querry to Main_BusinessInfo

        /// <summary>
        /// Reads the first Main_BusinessInfo row through the given connection string. It uses a
        /// local context, so the shared dbMyDB field is left untouched. It returns null when the
        /// table is empty or when an exception has been shown to the user.
        /// </summary>
        public MainBusinessInfoTable readMainBusinessInfo(string stringConnection)
        {
            // Declared outside the try block so that finally can see it; the null check there
            // skips Close when the constructor threw before assignment.
            MyDatabaseContext businessDB = null;
            try
            {
                businessDB = new MyDatabaseContext(stringConnection);
                businessDB.Connection.Open();

                // The query has no ordering, so FirstOrDefault takes whichever row the database
                // returns first. On an empty table the result is null, and that null is returned
                // directly.
                var query = (from row in businessDB.Main_BusinessInfo
                             select new MainBusinessInfoTable
                             {
                                 businessID = row.BusinessID,
                                 federalID = row.FederalID,
                                 businessName = row.BusinessName,
                                 ownerName = row.OwnerName,
                                 id = (row.Id == null) ? 0 : row.Id,
                                 idAddressInfo = (row.IdAddressInfo == null) ? 0 : (long)row.IdAddressInfo,
                                 customerOwner = row.CustomerOwner
                             }).FirstOrDefault();
                return query;
            }
            catch (Exception ex)
            {
                // The exception is swallowed after the message is shown, so control runs through
                // finally and reaches the final return null.
                MessageBox.Show(ex.Message, "Read main business info table error");
            }
            finally
            {
                if (businessDB != null) businessDB.Connection.Close();
            }
            return null;
        }

        /// <summary>
        /// Does the same work as the overload above, but takes the connection from strConnString
        /// and stores the context in the shared dbMyDB field.
        /// </summary>
        public MainBusinessInfoTable readMainBusinessInfo()
        {
            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                var query = (from row in dbMyDB.Main_BusinessInfo
                             select new MainBusinessInfoTable
                             {
                                 businessID = row.BusinessID,
                                 federalID = row.FederalID,
                                 businessName = row.BusinessName,
                                 ownerName = row.OwnerName,
                                 id = (row.Id == null) ? 0 : row.Id,
                                 idAddressInfo = (row.IdAddressInfo == null) ? 0 : (long)row.IdAddressInfo,
                                 customerOwner = row.CustomerOwner
                             }).FirstOrDefault();
                return query;
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Read main business info table error");
            }
            finally
            {
                // Closes the connection of whichever context dbMyDB currently holds, which is the
                // one this call just assigned.
                dbMyDB.Connection.Close();
            }
            return null;
        }
        #endregion

        #region Main_AddressInfo query
        /// <summary>
        /// Reads every Main_AddressInfo row through the given connection string. The list is
        /// created before the try block, so an empty table or an early exception yields an empty
        /// list. Rows mapped before an exception stay in the list.
        /// </summary>
        public List<MainAddressInfoTable> readMainAddressInfo(string mainAddressStrConn)
        {
            List<MainAddressInfoTable> query = new List<MainAddressInfoTable>();
            MainAddressInfoTable mainAddress = null;
            try
            {
                dbMyDB = new MyDatabaseContext(mainAddressStrConn);
                dbMyDB.Connection.Open();
                var query1 = from row in dbMyDB.Main_AddressInfo
                             select row;
                if (query1 != null)
                {
                    // Enumerating query1 runs the database query, which needs the connection still
                    // open; the finally block closes it only after the loop ends.
                    foreach (var row in query1)
                    {
                        // A fresh object is created for each row, so every list entry is a
                        // separate instance rather than one object overwritten repeatedly.
                        mainAddress = new MainAddressInfoTable();
                        mainAddress.address1 = row.Address1;
                        mainAddress.address2 = row.Address2;
                        mainAddress.city = row.City;
                        mainAddress.contactPerson = row.ContactPerson;
                        mainAddress.email = row.Email;
                        mainAddress.fax = row.Fax;
                        mainAddress.id = row.Id;
                        mainAddress.phone = row.Phone;
                        mainAddress.state = row.State;
                        // Unlike the id overload, this mapping does not copy CreateDate or
                        // ChangedDate, so those fields keep their defaults in list results.
                        mainAddress.zip = row.Zip;

                        query.Add(mainAddress);
                    }
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Read main address info table error");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
            return query;
        }

        /// <summary>
        /// Looks up one address by Id through strConnString. When no row matches or an error
        /// occurs, it returns the pre-built empty object instead of null, so callers cannot tell
        /// "not found" by a null check.
        /// </summary>
        public MainAddressInfoTable readMainAddressInfo(long id)
        {
            MainAddressInfoTable mainAddressInfotable = new MainAddressInfoTable();
            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();
                var query1 = (from row in dbMyDB.Main_AddressInfo
                              where (row.Id == id)
                              select row).FirstOrDefault();
                if (query1 != null)
                {
                    mainAddressInfotable.address1 = query1.Address1;
                    mainAddressInfotable.address2 = query1.Address2;
                    mainAddressInfotable.city = query1.City;
                    mainAddressInfotable.contactPerson = query1.ContactPerson;
                    mainAddressInfotable.email = query1.Email;
                    mainAddressInfotable.fax = query1.Fax;
                    mainAddressInfotable.id = query1.Id;
                    mainAddressInfotable.phone = query1.Phone;
                    mainAddressInfotable.state = query1.State;
                    mainAddressInfotable.zip = query1.Zip;
                    mainAddressInfotable.createdDate = query1.CreateDate;
                    mainAddressInfotable.changedDate = query1.ChangedDate;
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Read main address info table error");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
            return mainAddressInfotable;
        }
        #endregion

        #region querry for GL_SysInfo
        /// <summary>
        /// Reads the first GL_SysInfo row. It returns null when the table is empty or an error
        /// occurs, unlike the id overload, which returns an empty object.
        /// </summary>
        public GLSysInfoTable readGLSysInfo()
        {
            GLSysInfoTable glSysInfo = null;
            // This initial instance is always replaced by the FirstOrDefault result, which may be
            // null.
            GL_SysInfo query = new GL_SysInfo();
            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();
                query = (from row in dbMyDB.GL_SysInfo
                         select row).FirstOrDefault();
                if (query != null)
                {
                    // The result object is created only when a row exists, so glSysInfo stays null
                    // otherwise.
                    glSysInfo = new GLSysInfoTable();
                    glSysInfo.id = query.Id;
                    glSysInfo.processedUntil = query.ProcessedUntil;
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Read GL_SysInfo table error");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
            return glSysInfo;
        }

        /// <summary>
        /// Looks up a GL_SysInfo row by Id. A missing row leaves the returned object with default
        /// values for id and processedUntil.
        /// </summary>
        public GLSysInfoTable readGLSysInfo(long id)
        {
            GLSysInfoTable glSysInfotable = new GLSysInfoTable();
            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();
                var query1 = (from row in dbMyDB.GL_SysInfo
                              where (row.Id == id)
                              select row).FirstOrDefault();
                if (query1 != null)
                {
                    glSysInfotable.id = query1.Id;
                    glSysInfotable.processedUntil = query1.ProcessedUntil;
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Read GL_SysInfo table error");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
            return glSysInfotable;
        }
        #endregion

        #region Main_CheckRegister query
        /// <summary>
        /// Looks up one check register row by Id through strConnString. It returns a new object
        /// with default values when nothing matches or an error is reported.
        /// </summary>
        public MainCheckRegisterTable readMainCheckRegister(long id)
        {
            MainCheckRegisterTable mainCheckRegTable = new MainCheckRegisterTable();
            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();
                var query1 = (from row in dbMyDB.Main_CheckRegister
                              where (row.Id == id)
                              select row).FirstOrDefault();
                if (query1 != null)
                {
                    mainCheckRegTable.id = query1.Id;
                    mainCheckRegTable.memoCheck = query1.MemoCheck;
                    // CheckType, CheckTotalAmount and IdCheckingAccount are read with .Value and
                    // no null test. A null in any of them throws InvalidOperationException, the
                    // catch shows the message, and the object is returned with only the fields set
                    // before that point.
                    mainCheckRegTable.checkType = query1.CheckType.Value;
                    mainCheckRegTable.checkDate = query1.CheckDate;
                    mainCheckRegTable.checkTotalAmount = query1.CheckTotalAmount.Value;
                    mainCheckRegTable.idCheckingAccount = query1.IdCheckingAccount.Value;
                    mainCheckRegTable.oldAccountCode = query1.OldAccountCode;
                    // Guarded nullable columns are copied only when present. A null CheckVoid,
                    // IdEmployee, UserID, PostID or GLPosted leaves the field's default value in
                    // place.
                    if (query1.CheckVoid != null) mainCheckRegTable.checkVoid = query1.CheckVoid.Value;
                    mainCheckRegTable.createDate = query1.CreateDate;
                    mainCheckRegTable.changedDate = query1.ChangedDate;
                    mainCheckRegTable.checkNumber = query1.CheckNumber;
                    if (query1.IdEmployee != null) mainCheckRegTable.idEmployee = query1.IdEmployee.Value;
                    if (query1.UserID != null) mainCheckRegTable.userID = query1.UserID.Value;
                    if (query1.PostID != null) mainCheckRegTable.postID = query1.PostID.Value;
                    if (query1.GLPosted != null) mainCheckRegTable.glPosted = query1.GLPosted.Value;
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Read mainCheckRegTable table error");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
            return mainCheckRegTable;
        }

        /// <summary>
        /// Performs the same lookup and mapping as the overload above, but against the given
        /// connection string. It still stores its context in the shared dbMyDB field.
        /// </summary>
        public MainCheckRegisterTable readMainCheckRegister(long id, string mainCheckRegisterStrConn)
        {
            MainCheckRegisterTable mainCheckRegTable = new MainCheckRegisterTable();
            try
            {
                dbMyDB = new MyDatabaseContext(mainCheckRegisterStrConn);
                dbMyDB.Connection.Open();
                var query1 = (from row in dbMyDB.Main_CheckRegister
                              where (row.Id == id)
                              select row).FirstOrDefault();
                if (query1 != null)
                {
                    mainCheckRegTable.id = query1.Id;
                    mainCheckRegTable.memoCheck = query1.MemoCheck;
                    mainCheckRegTable.checkType = query1.CheckType.Value;
                    mainCheckRegTable.checkDate = query1.CheckDate;
                    mainCheckRegTable.checkTotalAmount = query1.CheckTotalAmount.Value;
                    mainCheckRegTable.idCheckingAccount = query1.IdCheckingAccount.Value;
                    mainCheckRegTable.oldAccountCode = query1.OldAccountCode;
                    if (query1.CheckVoid != null) mainCheckRegTable.checkVoid = query1.CheckVoid.Value;
                    mainCheckRegTable.createDate = query1.CreateDate;
                    mainCheckRegTable.changedDate = query1.ChangedDate;
                    mainCheckRegTable.checkNumber = query1.CheckNumber;
                    if (query1.IdEmployee != null) mainCheckRegTable.idEmployee = query1.IdEmployee.Value;
                    if (query1.UserID != null) mainCheckRegTable.userID = query1.UserID.Value;
                    if (query1.PostID != null) mainCheckRegTable.postID = query1.PostID.Value;
                    if (query1.GLPosted != null) mainCheckRegTable.glPosted = query1.GLPosted.Value;
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Read mainCheckRegTable table error");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
            return mainCheckRegTable;
        }
        #endregion

        #region GL_Assets query
        /// <summary>
        /// Looks up one GL_Assets row by Id through strConnString. It returns a new object with
        /// default values when nothing matches or an error is reported.
        /// </summary>
        public GLAssetsTable readGLAssets(long id)
        {
            GLAssetsTable glAssetsTable = new GLAssetsTable();
            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();
                var query = (from row in dbMyDB.GL_Assets
                             where (row.Id == id)
                             select row).FirstOrDefault();
                if (query != null)
                {
                    // Of the nullable numeric columns, only DepartmentID is null-checked. The
                    // others are read with .Value, so a null in any of them throws and is
                    // reported, and the object is returned partly filled.
                    glAssetsTable.accumDepreciation = query.AccumDepreciation.Value;
                    glAssetsTable.assetID = query.AssetID;
                    glAssetsTable.assetName = query.AssetName;
                    glAssetsTable.bookValue = query.BookValue.Value;
                    glAssetsTable.contraAccount = query.ContraAccount.Value;
                    if (query.DepartmentID != null) glAssetsTable.departmentID = query.DepartmentID.Value;
                    glAssetsTable.expenseAccount = query.ExpenseAccount.Value;
                    glAssetsTable.id = query.Id;
                    // LastPosted, PurchaseDate and SaleDate are assigned without .Value, so any
                    // nulls in them pass straight into the result.
                    glAssetsTable.lastPosted = query.LastPosted;
                    glAssetsTable.monthlyDepreciation = query.MonthlyDepreciation.Value;
                    glAssetsTable.numberOfMonth = query.NumberOfMonth.Value;
                    glAssetsTable.purchaseDate = query.PurchaseDate;
                    glAssetsTable.residualValue = query.ResidualValue.Value;
                    glAssetsTable.saleDate = query.SaleDate;
                }
            }
            catch (Exception ex)
            {
                // After the message, finally closes the connection and the object is returned with
                // whatever fields were copied before the exception.
                MessageBox.Show(ex.Message, "Read GLAssetsTable table error");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
            return glAssetsTable;
        }

        #endregion
    }
}
