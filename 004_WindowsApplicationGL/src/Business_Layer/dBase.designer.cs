using System.Data.Linq;
using System.Data.Linq.Mapping;
using System.Collections.Generic;
using System.Linq;
using System.Linq.Expressions;
using System;

namespace WindowsApplication_GL.Business_Layer
{
	internal partial class DBase
	{
        public List<GLRecurringEntriesDetailsTable> readGLRecurringEntriesDetails(long idRecurringEntry) {
            List<GLRecurringEntriesDetailsTable> rList = new List<GLRecurringEntriesDetailsTable>();
            try {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();
                var q = from t in dbMyDB.GL_RecurringEntriesDetails
                        where t.IdRecurringEntries == idRecurringEntry
                        select new GLRecurringEntriesDetailsTable
                        {
                            amount = (decimal)t.Amount,
                            credit = (bool)t.Credit,
                            id = t.Id,
                            idAccount = (long)t.IdAccount,
                            idDepartment = t.IdDepartment == null ? 0 : (long)t.IdDepartment,
                            idRecurringEntries = (long)t.IdRecurringEntries
                        };
                return q.ToList();
            } catch (Exception e) {
                System.Windows.Forms.MessageBox.Show(e.Message, "GLRecurringEntriesDetails DBase Table Read");
            } finally {
                dbMyDB.Connection.Close();
            }
            return rList;
        }

        public void writeGLYearEndClose(GLYearEndCloseTable yearEndClose) {
            
            if (!glYearEndCloseEmpty()) {
                try {
                    dbMyDB = new MyDatabaseContext(strConnString);
                    dbMyDB.Connection.Open();
                    dbMyDB.GL_YearEndClose.DeleteAllOnSubmit(
                        from t in dbMyDB.GL_YearEndClose
                        select t);
                    dbMyDB.SubmitChanges();
                } catch (Exception e) {
                    System.Windows.Forms.MessageBox.Show(e.Message, "Delete GY_YearEndClose Table Write");
                } finally {
                    dbMyDB.Connection.Close();
                }
            }

            GL_YearEndClose yc = new GL_YearEndClose();
            try {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();
                yc.Date = yearEndClose.date;
                yc.DateStamp = yearEndClose.dateStamp;
                yc.Password = yearEndClose.password;
                dbMyDB.GL_YearEndClose.InsertOnSubmit(yc);
                dbMyDB.SubmitChanges();
                yearEndClose.id = yc.Id;

            } catch (Exception e) {
                System.Windows.Forms.MessageBox.Show(e.Message, "GLYearEndClose Table Write");
            } finally {
                dbMyDB.Connection.Close();
            }
        }

        public void writeGLYearEndClose(GLYearEndCloseTable yearEndClose, string yearEndStrConn) {

            if (!glYearEndCloseEmpty(yearEndStrConn)) {
                try {
                    dbMyDB = new MyDatabaseContext(yearEndStrConn);
                    dbMyDB.Connection.Open();
                    dbMyDB.GL_YearEndClose.DeleteAllOnSubmit(
                        from t in dbMyDB.GL_YearEndClose
                        select t);
                    dbMyDB.SubmitChanges();
                } catch (Exception e) {
                    System.Windows.Forms.MessageBox.Show(e.Message, "Delete GY_YearEndClose Table Write");
                } finally {
                    dbMyDB.Connection.Close();
                }
            }

            GL_YearEndClose yc = new GL_YearEndClose();
            try {
                dbMyDB = new MyDatabaseContext(yearEndStrConn);
                dbMyDB.Connection.Open();
                yc.Date = yearEndClose.date;
                yc.DateStamp = yearEndClose.dateStamp;
                yc.Password = yearEndClose.password;
                dbMyDB.GL_YearEndClose.InsertOnSubmit(yc);
                dbMyDB.SubmitChanges();
                yearEndClose.id = yc.Id;
            } catch (Exception e) {
                System.Windows.Forms.MessageBox.Show(e.Message, "GLYearEndClose Table Write");
            } finally {
                dbMyDB.Connection.Close();
            }
        }


        public void writeMainBusinessInfo(MainBusinessInfoTable mainBusinessInfo, string mbStrConnection) {

            Main_BusinessInfo biz = new Main_BusinessInfo();
            try {
                dbMyDB = new MyDatabaseContext(mbStrConnection);
                dbMyDB.Connection.Open();
                biz.BusinessID = mainBusinessInfo.businessID;
                biz.BusinessName = mainBusinessInfo.businessName;
                biz.Id = mainBusinessInfo.id;
                dbMyDB.Main_BusinessInfo.InsertOnSubmit(biz);
                dbMyDB.SubmitChanges();
            } catch (Exception e) {
                System.Windows.Forms.MessageBox.Show(e.Message, "Main_BusinessInfo Table Write");
            } finally {
                dbMyDB.Connection.Close();
            }
        }


        public void writeGLSysInfo(GLSysInfoTable glSysInfoTable) {

            GL_SysInfo glSysInfo = new GL_SysInfo();
            try {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();
                glSysInfo.ProcessedUntil = glSysInfoTable.processedUntil;
                dbMyDB.GL_SysInfo.InsertOnSubmit(glSysInfo);
                dbMyDB.SubmitChanges();
                glSysInfoTable.id = glSysInfo.Id;
            } catch (Exception e) {
                System.Windows.Forms.MessageBox.Show(e.Message, "Write GL_SysInfo Table");
            } finally {
                dbMyDB.Connection.Close();
            }
        }


        public void writeMainCheckRegister(List<MainCheckRegisterTable> checkRegisters) {
            List<Main_CheckRegister> checkRegister = new List<Main_CheckRegister>();
            Main_CheckRegister cr = null;
            try {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();
                foreach (MainCheckRegisterTable v in checkRegisters) {
                    cr = new Main_CheckRegister();
                    cr.MemoCheck = v.memoCheck;
                    cr.CheckType = v.checkType;
                    cr.CheckDate = v.checkDate;
                    cr.CheckTotalAmount = v.checkTotalAmount;
                    cr.IdCheckingAccount = v.idCheckingAccount;
                    cr.CheckVoid = v.checkVoid;
                    cr.CreateDate = v.createDate;
                    cr.CheckNumber = v.checkNumber;
                    checkRegister.Add(cr);
                }
                dbMyDB.Main_CheckRegister.InsertAllOnSubmit(checkRegister);
                dbMyDB.SubmitChanges();
            } catch (Exception e) {
                System.Windows.Forms.MessageBox.Show(e.Message, "Write Main_CheckRegister Table");
            } finally {
                dbMyDB.Connection.Close();
            }
        }


        public void writeMainCheckRegister(MainCheckRegisterTable mainCheckRegisterTable) {

            Main_CheckRegister mainCheckRegister = new Main_CheckRegister();
            try {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();
                mainCheckRegister.MemoCheck = mainCheckRegisterTable.memoCheck;
                mainCheckRegister.CheckType = mainCheckRegisterTable.checkType;
                mainCheckRegister.CheckDate = mainCheckRegisterTable.checkDate;
                mainCheckRegister.CheckTotalAmount = mainCheckRegisterTable.checkTotalAmount;
                mainCheckRegister.IdCheckingAccount = mainCheckRegisterTable.idCheckingAccount;
                mainCheckRegister.OldAccountCode = mainCheckRegisterTable.oldAccountCode;
                mainCheckRegister.CheckVoid = mainCheckRegisterTable.checkVoid;
                mainCheckRegister.CreateDate = mainCheckRegisterTable.createDate;
                mainCheckRegister.ChangedDate = mainCheckRegisterTable.changedDate;
                mainCheckRegister.CheckNumber = mainCheckRegisterTable.checkNumber;
                if (mainCheckRegisterTable.idEmployee != 0) mainCheckRegister.IdEmployee = mainCheckRegisterTable.idEmployee;
                if (mainCheckRegisterTable.userID != 0) mainCheckRegister.UserID = mainCheckRegisterTable.userID;
                if (mainCheckRegisterTable.postID != 0) mainCheckRegister.PostID = mainCheckRegisterTable.postID;
                mainCheckRegister.GLPosted = mainCheckRegisterTable.glPosted;
                dbMyDB.Main_CheckRegister.InsertOnSubmit(mainCheckRegister);
                dbMyDB.SubmitChanges();
                mainCheckRegisterTable.id = mainCheckRegister.Id;

            } catch (Exception e) {
                System.Windows.Forms.MessageBox.Show(e.Message, "Write GLCheckRegister Table");
            } finally {
                dbMyDB.Connection.Close();
            }
        }


        public void writeGLAssets(List<GLAssetsTable> assets) {
            List<GL_Assets> assets1 = new List<GL_Assets>();
            GL_Assets asset1 = null;
            try {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();
                foreach (GLAssetsTable h in assets) {
                    asset1 = new GL_Assets();
                    asset1.AccumDepreciation = h.accumDepreciation;
                    asset1.AssetID = h.assetID;
                    asset1.AssetName = h.assetName;
                    asset1.BookValue = h.bookValue;
                    asset1.ContraAccount = h.contraAccount;
                    if (h.departmentID != 0) asset1.DepartmentID = h.departmentID;
                    asset1.ExpenseAccount = h.expenseAccount;
                    asset1.MonthlyDepreciation = h.monthlyDepreciation;
                    asset1.NumberOfMonth = h.numberOfMonth;
                    asset1.ResidualValue = h.residualValue;
                    if (h.lastPosted != null) asset1.LastPosted = (DateTime)h.lastPosted;
                    asset1.PurchaseDate = h.purchaseDate;
                    asset1.SaleDate = h.saleDate;
                    assets1.Add(asset1);

                }
                dbMyDB.GL_Assets.InsertAllOnSubmit(assets1);
                dbMyDB.SubmitChanges();
            } catch (Exception e) {
                System.Windows.Forms.MessageBox.Show(e.Message, "GL_Assets Table Write");
            } finally {
                dbMyDB.Connection.Close();
            }
        }


        public void writeGLAssets(GLAssetsTable glAssetsTable) {

            GL_Assets asset1 = new GL_Assets();
            try {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();
                asset1.AccumDepreciation = glAssetsTable.accumDepreciation;
                asset1.AssetID = glAssetsTable.assetID;
                asset1.AssetName = glAssetsTable.assetName;
                asset1.BookValue = glAssetsTable.bookValue;
                asset1.ContraAccount = glAssetsTable.contraAccount;
                if (glAssetsTable.departmentID != 0) asset1.DepartmentID = glAssetsTable.departmentID;
                asset1.ExpenseAccount = glAssetsTable.expenseAccount;
                asset1.Id = glAssetsTable.id;
                asset1.MonthlyDepreciation = glAssetsTable.monthlyDepreciation;
                asset1.NumberOfMonth = glAssetsTable.numberOfMonth;
                asset1.ResidualValue = glAssetsTable.residualValue;
                if (glAssetsTable.lastPosted != null) asset1.LastPosted = (DateTime)glAssetsTable.lastPosted;
                asset1.PurchaseDate = glAssetsTable.purchaseDate;
                asset1.SaleDate = glAssetsTable.saleDate;
                dbMyDB.GL_Assets.InsertOnSubmit(asset1);
                dbMyDB.SubmitChanges();
                glAssetsTable.id = asset1.Id;
            } catch (Exception e) {
                System.Windows.Forms.MessageBox.Show(e.Message, "GL_Assets Table Write");
            } finally {
                dbMyDB.Connection.Close();
            }
        }


        public void writeGLChartOfAccounts(List<ChartOfAccountsTable> coas) {
            List<GL_ChartOfAccounts> cOfA = new List<GL_ChartOfAccounts>();
            GL_ChartOfAccounts c = null;
            try {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();
                foreach (ChartOfAccountsTable coa in coas) {
                    c = new GL_ChartOfAccounts();
                    c.AccountActive = coa.accountActive;
                    c.AccountCashFlow = coa.accountCashFlow;
                    c.AccountConsolidateThru = Convert.ToDouble(coa.accountConsolidateThru.ToString());
                    c.AccountName = coa.accountName;
                    c.AccountNumber = Convert.ToDouble(coa.accountNumber.ToString());
                    c.IdGroup = coa.idGroup;
                    c.AccountType = (short)coa.accountType;
                    cOfA.Add(c);
                }
                dbMyDB.GL_ChartOfAccounts.InsertAllOnSubmit(cOfA);
                dbMyDB.SubmitChanges();
            } catch (Exception e) {
                System.Windows.Forms.MessageBox.Show(e.Message, "GL_ChartOfAccounts Table Write");
            } finally {
                dbMyDB.Connection.Close();
            }
        }


        public void writeGLChartOfAccounts(List<ChartOfAccountsTable> coas, string connectionString) {
            List<GL_ChartOfAccounts> cOfA = new List<GL_ChartOfAccounts>();
            GL_ChartOfAccounts c = null;
            MyDatabaseContext _dbMyDB = null;
            try {
                _dbMyDB = new MyDatabaseContext(connectionString);
                _dbMyDB.Connection.Open();
                foreach (ChartOfAccountsTable coa in coas) {
                    c = new GL_ChartOfAccounts();
                    c.AccountActive = coa.accountActive;
                    c.AccountCashFlow = coa.accountCashFlow;
                    c.AccountConsolidateThru = (double)float.Parse(coa.accountConsolidateThru.ToString());
                    c.AccountName = coa.accountName;
                    c.AccountNumber = Convert.ToDouble(coa.accountNumber.ToString());
                    c.IdGroup = coa.idGroup;
                    c.AccountType = (short)coa.accountType;
                    cOfA.Add(c);
                }
                _dbMyDB.GL_ChartOfAccounts.InsertAllOnSubmit(cOfA);
                _dbMyDB.SubmitChanges();
            } catch (Exception e) {
                System.Windows.Forms.MessageBox.Show(e.Message, "GL_ChartOfAccounts Table Write");
            } finally {
                _dbMyDB.Connection.Close();
            }
        }


        public void writeGLChartOfAccounts(ChartOfAccountsTable coa) {

            GL_ChartOfAccounts c = new GL_ChartOfAccounts();
            try {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();
                c.AccountActive = coa.accountActive;
                c.AccountCashFlow = coa.accountCashFlow;
                c.AccountConsolidateThru = (double)float.Parse(coa.accountConsolidateThru.ToString());
                c.AccountName = coa.accountName;
                c.AccountNumber = double.Parse(coa.accountNumber.ToString());
                c.IdGroup = coa.idGroup;
                c.AccountType = (short)coa.accountType;
                dbMyDB.GL_ChartOfAccounts.InsertOnSubmit(c);
                dbMyDB.SubmitChanges();
                coa.id = c.Id;
            } catch (Exception e) {
                System.Windows.Forms.MessageBox.Show(e.Message, "Write Chart of Account Table");
            } finally {
                dbMyDB.Connection.Close();
            }
        }


        public void writeGLGroupChartOfAccounts(GLGroupChartOfAccountsTable groupChartOfAccountsTable) {

            GL_GroupChartOfAccounts gcoa = new GL_GroupChartOfAccounts();
            try {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();
                gcoa.HeaderAccount = double.Parse(groupChartOfAccountsTable.headerAccount.ToString());
                gcoa.HeaderName = groupChartOfAccountsTable.headerName;
                gcoa.SubGroup = groupChartOfAccountsTable.subGroup;
                gcoa.TotalAccount = double.Parse(groupChartOfAccountsTable.totalAccount.ToString());
                gcoa.TotalName = groupChartOfAccountsTable.totalName;
                gcoa.ConsolidateThru = (double)groupChartOfAccountsTable.consolidateThru;
                dbMyDB.GL_GroupChartOfAccounts.InsertOnSubmit(gcoa);
                dbMyDB.SubmitChanges();
                groupChartOfAccountsTable.id = gcoa.Id;
            } catch (Exception e) {
                System.Windows.Forms.MessageBox.Show(e.Message, "Write GL_GroupChartOfAccounts Table");
            } finally {
                dbMyDB.Connection.Close();
            }
        }

        
        public void writeGLGroupChartOfAccounts(List<GLGroupChartOfAccountsTable> gcoas, string connectionString) {
            List<GL_GroupChartOfAccounts> qlGcoa = new List<GL_GroupChartOfAccounts>();
            GL_GroupChartOfAccounts gcoa = null;
            MyDatabaseContext _dbMyDB =  null;
            string wk = string.Empty;
            try {
                _dbMyDB = new MyDatabaseContext(connectionString);
                _dbMyDB.Connection.Open();
                foreach (GLGroupChartOfAccountsTable h in gcoas) {
                    gcoa = new GL_GroupChartOfAccounts();
                    wk = h.headerAccount.ToString();
                    gcoa.HeaderAccount = Convert.ToDouble(wk);
                    gcoa.HeaderName = h.headerName;
                    gcoa.SubGroup = h.subGroup;
                    gcoa.Id = h.id;
                    wk = h.totalAccount.ToString();
                    gcoa.TotalAccount = Convert.ToDouble(wk);
                    gcoa.TotalName = h.totalName;
                    gcoa.ConsolidateThru = Math.Round((double)h.consolidateThru, 2);
                    qlGcoa.Add(gcoa);
                }
                _dbMyDB.GL_GroupChartOfAccounts.InsertAllOnSubmit(qlGcoa);
                _dbMyDB.SubmitChanges();
            } catch (Exception e) {
                System.Windows.Forms.MessageBox.Show(e.Message, "Write GL_GroupChartOfAccounts Table");
            } finally {
                _dbMyDB.Connection.Close();
            }
        }

    }
}
