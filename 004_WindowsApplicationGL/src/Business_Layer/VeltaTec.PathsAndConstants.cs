/*
 * Keeps program-wide settings in static fields. setPaths stores the company, connection string,
 * style and data folder, then builds the log, import, bank reconciliation, report and template
 * folders from dataPath and programPath. getDataPath can fill dataPath from an XML file, and
 * getProgramPath reads programPath from the registry. Nothing is recomputed on read, so a later
 * change to dataPath or companyId leaves the built folders as they were until setPaths runs again.
 */
#nullable disable
using C1.Win.C1Ribbon;
using Microsoft.Win32;
using System;
using System.IO;
using System.Xml;

namespace WindowsApplication_GL.Business_Layer
{
  public static class VeltaTec
  {
    public static string dbConnectionString = string.Empty;
    public static string companyId = string.Empty;
    public static string dataPath = string.Empty;
    /// <summary>
    /// Keeps its current value, Office2007Blue at start, when setPaths gets an empty style, since
    /// the assignment is then skipped.
    /// </summary>
    public static VisualStyle visualStyle = VisualStyle.Office2007Blue;
    public static int test = 0;
    public static string programPath = string.Empty;
    public static string reportPath = string.Empty;
    public static string logPath = string.Empty;
    public static string glLogPath = string.Empty;
    public static string bankRecPath = string.Empty;
    public static string coaTemplatePath = string.Empty;
    public static string flipFlop = string.Empty;
    public static DateTime? expirationDate;
    /// <summary>
    /// Set by getDataPath: true only when the XML settings file exists, whether or not it held a
    /// path.
    /// </summary>
    public static bool errorLogImportPathExists = false;
    public static uint osVersion = 0;
    public static int countForm = 0;

    // The names the reports, the check entry and the bank reconciliation use for fixed texts,
    // row kinds, layout files and options.
    public const string customGLCheckDepartment = "12345";
    public const string UNASSIGN_DEPARTMENTID = "12345";
    public const string mergeDeptNum = "12345";
    public const string UNDEFINED = "Un-Assigned";
    public const string CALENDAR_YEAR_END = "12";
    public const string HEADERROW_ONLY = "H";
    public const string FOOTERROW_ONLY = "F";
    public const string EMPTYROW_ONLY = "E";
    public const string SST_INVENTORY = "Inventory";
    public const string SST_COGS = "Cost of Goods Sold";
    public const string SUPPRESS_ZERO_ACCOUNTS = "hideZeroBalanceAccounts";
    public const string asOf = "As of ";
    public const string dash = " - ";
    public const string indent6Spaces = "      ";
    public const string fileExtensionXml = ".xml";
    public const string trialBalanceNewFileName = "TrialBalance";
    public const string trialBalanceNewReportName = "Trial Balance";
    public const string gLSetupEndOfYearEmpty = "    * End of Year * in the G/L setup, is not set ! \n    Please set it to continue ";
    public const string gLSetupMessageBoxTitle = "Fiscal Year";
    public const string notFoundMessage = "Not found: ";
    public const string bankRecDepositsFileName = "Deposits.pdf";
    public const string bankRecChecksFileName = "Checks.pdf";
    public const string bankRecFinalPageFileName = "FinalPage.pdf";
    public const bool YES = true;
    public const string REP_PREFIX_HEADER = "H";
    public const string REP_PREFIX_TOTAL = "T";
    public const string OPTION_P_L_SHOW_COMPARATIVE_CY = "Current Year";
    public const string OPTION_P_L_SHOW_COMPARATIVE_2CY = "Two Years Earlier Option";
    public const string OPTION_PRINT_COVER_SHEET = "Print Cover Sheet Option";
    public const string OPTION_PRINT_DISCLAIMER = "Print Disclaimer Letter Option";
    public const string PROFIT_N_LOSS_1YEAR_CALENDAR_REPORT = "PL Comparative";
    public const string PROFIT_N_LOSS_1YEAR_CALENDAR_XML = "PLComparative";
    public const string PROFIT_N_LOSS_1YEAR_CALENDAR_REPORT_EXT = ".xml";
    public const string PROFIT_N_LOSS_2YEAR_CALENDAR_REPORT = "PL Comparative Two Years";
    public const string PROFIT_N_LOSS_2YEAR_CALENDAR_XML = "PLComparativeTwoYears";
    public const string PROFIT_N_LOSS_XML_REPORT_EXT = ".xml";
    public const string PROFIT_LOSS_PAGEOPTIONS_CY = "EndOfPage";
    public const string PROFIT_LOSS_PAGEOPTIONS_2CY = "EndOfPage";
    public const string PROFIT_N_LOSS_1YEAR_CALENDAR_BUFFER = "EndOfPage";
    public const string PROFIT_N_LOSS_2YEAR_CALENDAR_BUFFER = "EndOfPage";

    /// <summary>A department number as the department lists hold it (trimmed text).</summary>
    public static string convertDepartment(string departmentNumber)
    {
      // Throws on null; " 07 " becomes "07", with no padding or other change.
      return departmentNumber.Trim();
    }

    /// <summary>
    /// dataPath and programPath must be set before the derived folders below. Each is joined
    /// without a separator, so it needs a trailing separator: dataPath "D:\Data\" and company "01"
    /// give "D:\Data\01/Logs/". The folders are joined with '/', which Windows and Linux both read.
    /// </summary>
    public static void setPaths(
      string company_Id,
      string db_ConnectionString,
      string style,
      string data_Path,
      string dateExpired)
    {
      VeltaTec.companyId = company_Id;
      VeltaTec.dbConnectionString = db_ConnectionString;
      // A number is mapped by setVisualStyle, a name of the VisualStyle enum is taken as it is,
      // and any other text falls back to Office2007Blue like an unknown number; a null style
      // throws.
      int styleNumber;
      VisualStyle styleNamed;
      // A numeric text always goes through setVisualStyle and never through the enum's own
      // numbers, so "3" gives Custom. This Enum.TryParse overload matches case, so
      // "Office2010Black" is taken by name but "office2010black" gives Office2007Blue.
      if (style != string.Empty)
        VeltaTec.visualStyle = int.TryParse(style, out styleNumber) ? VeltaTec.setVisualStyle(styleNumber)
          : Enum.TryParse(style, out styleNamed) ? styleNamed : VeltaTec.setVisualStyle(0);
      // When getDataPath finds no file, dataPath keeps its earlier value, which is empty on a
      // first call.
      if (data_Path == string.Empty)
        VeltaTec.getDataPath();
      else
        VeltaTec.dataPath = data_Path;
      // When neither registry entry holds a value, this is empty, so reportPath and
      // coaTemplatePath become the relative "Reports/" and "Templates/".
      VeltaTec.programPath = VeltaTec.getProgramPath();
      if (dateExpired != string.Empty)
        VeltaTec.expirationDate = new DateTime?(Convert.ToDateTime(dateExpired));
      VeltaTec.flipFlop = "Force Light Mode";
      VeltaTec.logPath = VeltaTec.dataPath + VeltaTec.companyId + "/Logs/";
      VeltaTec.glLogPath = VeltaTec.dataPath + VeltaTec.companyId + "/Import_Entries/";
      VeltaTec.bankRecPath = VeltaTec.dataPath + VeltaTec.companyId + "/BankRec/";
      // The report and template folders are built without companyId, so every company shares them.
      VeltaTec.reportPath = VeltaTec.programPath + "Reports/";
      VeltaTec.coaTemplatePath = VeltaTec.programPath + "Templates/";
    }

    /// <summary>
    /// Tries the current-user uninstall entry first, then the 32-bit entry under the local machine,
    /// and returns the first UninstallString found. A missing key or value gives null and moves on
    /// to the next entry, while a value not stored as text makes the cast throw.
    /// </summary>
    public static string getProgramPath()
    {
      string path = (string) Registry.GetValue("HKEY_CURRENT_USER\\Microsoft\\Windows\\CurrentVersion\\Uninstall\\{A8A6DAEE-8989-4A26-AEC2-B9285EB23E27}", "UninstallString", (object) null);
      if (path != null)
        return path;
      path = (string) Registry.GetValue("HKEY_LOCAL_MACHINE\\WOW6432Node\\Microsoft\\Windows\\CurrentVersion\\Uninstall\\{A8A6DAEE-8989-4A26-AEC2-B9285EB23E27}", "UninstallString", (object) null);
      return path != null ? path : string.Empty;
    }

    public static void getDataPath()
    {
      // Cleared first, so a missing file leaves the flag false and dataPath unchanged.
      VeltaTec.errorLogImportPathExists = false;
      string path = "C:\\ProgramData\\GarraLio\\errorLogImportPath.xml";
      if (!File.Exists(path))
        return;
      VeltaTec.errorLogImportPathExists = true;
      XmlDocument xmlDocument = new XmlDocument();
      // With no resolver, Load does not fetch external DTDs or entities named in the file.
      xmlDocument.XmlResolver = (XmlResolver) null;
      xmlDocument.Load(path);
      // Each element overwrites dataPath, so elements with paths A then B leave B. An element with
      // no path child throws NullReferenceException, and a file with no elements leaves dataPath
      // as it was.
      foreach (XmlNode selectNode in xmlDocument.DocumentElement.SelectNodes("/root/element"))
        VeltaTec.dataPath = selectNode.SelectSingleNode("path").InnerText;
    }

    public static void setDBConnectionString(string db_connectionString)
    {
      // Changes the connection string only; companyId and the built folders stay as setPaths left
      // them.
      VeltaTec.dbConnectionString = db_connectionString;
    }

    public static VisualStyle setVisualStyle(int style)
    {
      // Only 1 to 7 are mapped. Any other value, such as 0, 8 or a negative, gives Office2007Blue,
      // the same as 1.
      if (style == 1)
        return VisualStyle.Office2007Blue;
      if (style == 2)
        return VisualStyle.Office2007Silver;
      if (style == 3)
        return VisualStyle.Custom;
      if (style == 4)
        return VisualStyle.Office2010Blue;
      if (style == 5)
        return VisualStyle.Office2010Silver;
      if (style == 6)
        return VisualStyle.Office2007Black;
      return style == 7 ? VisualStyle.Office2010Black : VisualStyle.Office2007Blue;
    }
  }
}
