namespace WindowsApplication_AP.Business_Layer
{
    /// <summary>Columns of the vendor form's distribution grids (see frmAddNewMainVendor.resx).</summary>
    public enum FormGridChartOfAccountsColumn
    {
        ChartNumber = 0,
        DESC = 1,
        CashFlowLine = 2,
        ChartNumberID = 5
    }

    /// <summary>Department columns of the vendor form's distribution grids.</summary>
    public enum FormGridMultiDepartmentsColumn
    {
        Percentage = 2,
        DeptID = 3,
        ID = 4
    }

    /// <summary>Line item columns of the vendor form's distribution grids.</summary>
    public enum FormVendorACMLineItemsColumn
    {
        AccountNumber = 0,
        DESC = 1,
        ItemID = 6
    }
}
