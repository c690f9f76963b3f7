/*
 * Holds a set of float values, one pair per account category of a balance sheet and income
 * statement (assets, liabilities, equity, sales, cost of sales, expenses, other income and
 * expenses, tax), plus a single lastAccount value. The class has no behavior beyond a constructor
 * that starts every value at zero, so callers fill it in through the setters.
 */
namespace WindowsApplication_GL.Business_Layer
{
    public class RangeOfAccountsOld
    {
        /// <summary>
        /// Each category is stored twice, under its plain name and under the same name ending in T;
        /// the two are independent, and nothing here keeps them in step.
        /// </summary>
        public float currentAssets { get; set; }
        public float currentAssetsT { get; set; }
        public float fixedAssets { get; set; }
        public float fixedAssetsT { get; set; }
        public float otherAssets { get; set; }
        public float otherAssetsT { get; set; }
        public float currentLiabilities { get; set; }
        public float currentLiabilitiesT { get; set; }
        public float longLiabilities { get; set; }
        public float longLiabilitiesT { get; set; }
        public float capitalEquity { get; set; }
        public float capitalEquityT { get; set; }
        public float salesIncome { get; set; }
        public float salesIncomeT { get; set; }
        public float costSales { get; set; }
        public float costSalesT { get; set; }
        public float operatingExpenses { get; set; }
        public float operatingExpensesT { get; set; }
        public float otherIncome { get; set; }
        public float otherIncomeT { get; set; }
        public float otherExpenses { get; set; }
        public float otherExpensesT { get; set; }
        public float taxMisc { get; set; }
        public float taxMiscT { get; set; }
        /// <summary>
        /// lastAccount has no T partner; as a float it keeps only about seven significant digits,
        /// so larger whole numbers stored here may be rounded.
        /// </summary>
        public float lastAccount { get; set; }

        public RangeOfAccountsOld()
        {
            currentAssets = 0;
            currentAssetsT = 0;
            fixedAssets = 0;
            fixedAssetsT = 0;
            otherAssets = 0;
            otherAssetsT = 0;
            currentLiabilities = 0;
            currentLiabilitiesT = 0;
            longLiabilities = 0;
            longLiabilitiesT = 0;
            capitalEquity = 0;
            capitalEquityT = 0;
            salesIncome = 0;
            salesIncomeT = 0;
            costSales = 0;
            costSalesT = 0;
            operatingExpenses = 0;
            operatingExpensesT = 0;
            otherIncome = 0;
            otherIncomeT = 0;
            otherExpenses = 0;
            otherExpensesT = 0;
            taxMisc = 0;
            taxMiscT = 0;
            lastAccount = 0;
        }
    }
}
