
<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Public Class GL_Setup
	Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
	
	Private Shared emptyChangingEventArgs As System.ComponentModel.PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)
	
	Private _PreparedBy As String
	
	Private _ClosingStatement As String
	
	Private _BusinessYearEnd As String
	
	Private _PageBreakAfterGrossProfitPL As System.Nullable(Of Boolean)
	
	Private _PageBreakAfterOperIncomePL As System.Nullable(Of Boolean)
	
	Private _PageBreakAfterTotalAssetsBS As System.Nullable(Of Boolean)
	
	Private _PageBreakAfterAccounts As String
	
	Private _PageBreakAfterAccountsSS As String
	
	Private _PrintInventoryPL As System.Nullable(Of Boolean)
	
	Private _YearlyBudgets As System.Nullable(Of Boolean)
	
	Private _UseAnnualBudget As System.Nullable(Of Boolean)
	
	Private _NumericSortVendors As System.Nullable(Of Boolean)
	
	Private _AutoNumberVendors As System.Nullable(Of Boolean)
	
	Private _ExtraDescriptionOnJournals As System.Nullable(Of Boolean)
	
	Private _UseGrossPercentage As System.Nullable(Of Boolean)
	
	Private _ExtraDescriptionOnGL As System.Nullable(Of Boolean)
	
	Private _UseSpecialSymbols As System.Nullable(Of Boolean)
	
	Private _SeparateDepositAmounts As System.Nullable(Of Boolean)
	
	Private _CreditFirstByDefault As System.Nullable(Of Boolean)
	
	Private _EFTPSPinNumber As String
	
	Private _SuppressDeptCodesOnGL As System.Nullable(Of Boolean)
	
	Private _StartInventoryAcct_CR As String
	
	Private _EndInventoryAcct_CR As String
	
	Private _StartSalesAcct_CR As String
	
	Private _EndSalesAcct_CR As String
	
	Private _StartCostAcct_CR As String
	
	Private _EndCostAcct_CR As String
	
	Private _Open3 As String
	
	Private _Open4 As String
	
	Private _Open5 As String
	
	Private _PLSGrossProfit As String
	
	Private _PLSNetOperIncome As String
	
	Private _PLSNetIncomeOrLoss As String
	
	Private _BSNetProfitOrLoss As String
	
	Private _CheckUnpostedItems As System.Nullable(Of Boolean)
	
	Private _ReportHeader1 As String
	
	Private _ReportHeader2 As String
	
	Private _ReportHeader3 As String
	
	Private _ReportHeader4 As String
	
	Private _Id As Long
	
	Private _RetainedDisplayedPeriod As System.Nullable(Of Boolean)
	
	Private _TruncateCentsOnBalanceSheet As System.Nullable(Of Boolean)
	
	Private _PreviewChecksOnTheScreen As System.Nullable(Of Boolean)
	
	Private _RetainedMonth As String
	
	Private _RetainedYear As String
	
	Private _DoNotIncrementCheckNumberInGL As System.Nullable(Of Boolean)
	
	Public Sub New()
		MyBase.New
	End Sub
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PreparedBy", DbType:="NVarChar(60)")>  _
	Public Property PreparedBy() As String
		Get
			Return Me._PreparedBy
		End Get
		Set
			' The shared String.Equals accepts Nothing on either side and compares ordinally and
			' case-sensitively. Changing "abc" to "ABC" therefore raises both events and marks the
			' row dirty, and so does changing Nothing to "", because Nothing and "" are different
			' values.
			If (String.Equals(Me._PreparedBy, value) = false) Then
				' PropertyChanging must be raised before the field is overwritten. LINQ to SQL
				' copies the original values when it sees this event, so raising it after the
				' assignment would record the new value as the original and the update could be
				' lost.
				Me.SendPropertyChanging
				Me._PreparedBy = value
				Me.SendPropertyChanged("PreparedBy")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ClosingStatement", DbType:="NVarChar(60)")>  _
	Public Property ClosingStatement() As String
		Get
			Return Me._ClosingStatement
		End Get
		Set
			If (String.Equals(Me._ClosingStatement, value) = false) Then
				Me.SendPropertyChanging
				Me._ClosingStatement = value
				Me.SendPropertyChanged("ClosingStatement")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BusinessYearEnd", DbType:="NVarChar(4)")>  _
	Public Property BusinessYearEnd() As String
		Get
			Return Me._BusinessYearEnd
		End Get
		Set
			If (String.Equals(Me._BusinessYearEnd, value) = false) Then
				Me.SendPropertyChanging
				Me._BusinessYearEnd = value
				Me.SendPropertyChanged("BusinessYearEnd")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PageBreakAfterGrossProfitPL", DbType:="Bit")>  _
	Public Property PageBreakAfterGrossProfitPL() As System.Nullable(Of Boolean)
		Get
			Return Me._PageBreakAfterGrossProfitPL
		End Get
		Set
			' Nullable(Of Boolean).Equals treats Nothing as equal only to Nothing and never throws
			' on it. Stored Nothing set to False counts as a change and fires both events, while
			' stored True set to True does nothing.
			If (Me._PageBreakAfterGrossProfitPL.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._PageBreakAfterGrossProfitPL = value
				Me.SendPropertyChanged("PageBreakAfterGrossProfitPL")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PageBreakAfterOperIncomePL", DbType:="Bit")>  _
	Public Property PageBreakAfterOperIncomePL() As System.Nullable(Of Boolean)
		Get
			Return Me._PageBreakAfterOperIncomePL
		End Get
		Set
			If (Me._PageBreakAfterOperIncomePL.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._PageBreakAfterOperIncomePL = value
				Me.SendPropertyChanged("PageBreakAfterOperIncomePL")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PageBreakAfterTotalAssetsBS", DbType:="Bit")>  _
	Public Property PageBreakAfterTotalAssetsBS() As System.Nullable(Of Boolean)
		Get
			Return Me._PageBreakAfterTotalAssetsBS
		End Get
		Set
			If (Me._PageBreakAfterTotalAssetsBS.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._PageBreakAfterTotalAssetsBS = value
				Me.SendPropertyChanged("PageBreakAfterTotalAssetsBS")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PageBreakAfterAccounts", DbType:="NVarChar(40)")>  _
	Public Property PageBreakAfterAccounts() As String
		Get
			Return Me._PageBreakAfterAccounts
		End Get
		Set
			If (String.Equals(Me._PageBreakAfterAccounts, value) = false) Then
				Me.SendPropertyChanging
				Me._PageBreakAfterAccounts = value
				Me.SendPropertyChanged("PageBreakAfterAccounts")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PageBreakAfterAccountsSS", DbType:="NVarChar(40)")>  _
	Public Property PageBreakAfterAccountsSS() As String
		Get
			Return Me._PageBreakAfterAccountsSS
		End Get
		Set
			If (String.Equals(Me._PageBreakAfterAccountsSS, value) = false) Then
				Me.SendPropertyChanging
				Me._PageBreakAfterAccountsSS = value
				Me.SendPropertyChanged("PageBreakAfterAccountsSS")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PrintInventoryPL", DbType:="Bit")>  _
	Public Property PrintInventoryPL() As System.Nullable(Of Boolean)
		Get
			Return Me._PrintInventoryPL
		End Get
		Set
			If (Me._PrintInventoryPL.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._PrintInventoryPL = value
				Me.SendPropertyChanged("PrintInventoryPL")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_YearlyBudgets", DbType:="Bit")>  _
	Public Property YearlyBudgets() As System.Nullable(Of Boolean)
		Get
			Return Me._YearlyBudgets
		End Get
		Set
			If (Me._YearlyBudgets.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._YearlyBudgets = value
				Me.SendPropertyChanged("YearlyBudgets")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UseAnnualBudget", DbType:="Bit")>  _
	Public Property UseAnnualBudget() As System.Nullable(Of Boolean)
		Get
			Return Me._UseAnnualBudget
		End Get
		Set
			If (Me._UseAnnualBudget.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._UseAnnualBudget = value
				Me.SendPropertyChanged("UseAnnualBudget")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_NumericSortVendors", DbType:="Bit")>  _
	Public Property NumericSortVendors() As System.Nullable(Of Boolean)
		Get
			Return Me._NumericSortVendors
		End Get
		Set
			If (Me._NumericSortVendors.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._NumericSortVendors = value
				Me.SendPropertyChanged("NumericSortVendors")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AutoNumberVendors", DbType:="Bit")>  _
	Public Property AutoNumberVendors() As System.Nullable(Of Boolean)
		Get
			Return Me._AutoNumberVendors
		End Get
		Set
			If (Me._AutoNumberVendors.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._AutoNumberVendors = value
				Me.SendPropertyChanged("AutoNumberVendors")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ExtraDescriptionOnJournals", DbType:="Bit")>  _
	Public Property ExtraDescriptionOnJournals() As System.Nullable(Of Boolean)
		Get
			Return Me._ExtraDescriptionOnJournals
		End Get
		Set
			If (Me._ExtraDescriptionOnJournals.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._ExtraDescriptionOnJournals = value
				Me.SendPropertyChanged("ExtraDescriptionOnJournals")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UseGrossPercentage", DbType:="Bit")>  _
	Public Property UseGrossPercentage() As System.Nullable(Of Boolean)
		Get
			Return Me._UseGrossPercentage
		End Get
		Set
			If (Me._UseGrossPercentage.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._UseGrossPercentage = value
				Me.SendPropertyChanged("UseGrossPercentage")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ExtraDescriptionOnGL", DbType:="Bit")>  _
	Public Property ExtraDescriptionOnGL() As System.Nullable(Of Boolean)
		Get
			Return Me._ExtraDescriptionOnGL
		End Get
		Set
			If (Me._ExtraDescriptionOnGL.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._ExtraDescriptionOnGL = value
				Me.SendPropertyChanged("ExtraDescriptionOnGL")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UseSpecialSymbols", DbType:="Bit")>  _
	Public Property UseSpecialSymbols() As System.Nullable(Of Boolean)
		Get
			Return Me._UseSpecialSymbols
		End Get
		Set
			If (Me._UseSpecialSymbols.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._UseSpecialSymbols = value
				Me.SendPropertyChanged("UseSpecialSymbols")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SeparateDepositAmounts", DbType:="Bit")>  _
	Public Property SeparateDepositAmounts() As System.Nullable(Of Boolean)
		Get
			Return Me._SeparateDepositAmounts
		End Get
		Set
			If (Me._SeparateDepositAmounts.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._SeparateDepositAmounts = value
				Me.SendPropertyChanged("SeparateDepositAmounts")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreditFirstByDefault", DbType:="Bit")>  _
	Public Property CreditFirstByDefault() As System.Nullable(Of Boolean)
		Get
			Return Me._CreditFirstByDefault
		End Get
		Set
			If (Me._CreditFirstByDefault.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._CreditFirstByDefault = value
				Me.SendPropertyChanged("CreditFirstByDefault")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EFTPSPinNumber", DbType:="NVarChar(4)")>  _
	Public Property EFTPSPinNumber() As String
		Get
			Return Me._EFTPSPinNumber
		End Get
		Set
			If (String.Equals(Me._EFTPSPinNumber, value) = false) Then
				Me.SendPropertyChanging
				Me._EFTPSPinNumber = value
				Me.SendPropertyChanged("EFTPSPinNumber")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SuppressDeptCodesOnGL", DbType:="Bit")>  _
	Public Property SuppressDeptCodesOnGL() As System.Nullable(Of Boolean)
		Get
			Return Me._SuppressDeptCodesOnGL
		End Get
		Set
			If (Me._SuppressDeptCodesOnGL.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._SuppressDeptCodesOnGL = value
				Me.SendPropertyChanged("SuppressDeptCodesOnGL")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_StartInventoryAcct_CR", DbType:="NVarChar(8)")>  _
	Public Property StartInventoryAcct_CR() As String
		Get
			Return Me._StartInventoryAcct_CR
		End Get
		Set
			If (String.Equals(Me._StartInventoryAcct_CR, value) = false) Then
				Me.SendPropertyChanging
				Me._StartInventoryAcct_CR = value
				Me.SendPropertyChanged("StartInventoryAcct_CR")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EndInventoryAcct_CR", DbType:="NVarChar(8)")>  _
	Public Property EndInventoryAcct_CR() As String
		Get
			Return Me._EndInventoryAcct_CR
		End Get
		Set
			If (String.Equals(Me._EndInventoryAcct_CR, value) = false) Then
				Me.SendPropertyChanging
				Me._EndInventoryAcct_CR = value
				Me.SendPropertyChanged("EndInventoryAcct_CR")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_StartSalesAcct_CR", DbType:="NVarChar(8)")>  _
	Public Property StartSalesAcct_CR() As String
		Get
			Return Me._StartSalesAcct_CR
		End Get
		Set
			If (String.Equals(Me._StartSalesAcct_CR, value) = false) Then
				Me.SendPropertyChanging
				Me._StartSalesAcct_CR = value
				Me.SendPropertyChanged("StartSalesAcct_CR")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EndSalesAcct_CR", DbType:="NVarChar(8)")>  _
	Public Property EndSalesAcct_CR() As String
		Get
			Return Me._EndSalesAcct_CR
		End Get
		Set
			If (String.Equals(Me._EndSalesAcct_CR, value) = false) Then
				Me.SendPropertyChanging
				Me._EndSalesAcct_CR = value
				Me.SendPropertyChanged("EndSalesAcct_CR")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_StartCostAcct_CR", DbType:="NVarChar(8)")>  _
	Public Property StartCostAcct_CR() As String
		Get
			Return Me._StartCostAcct_CR
		End Get
		Set
			If (String.Equals(Me._StartCostAcct_CR, value) = false) Then
				Me.SendPropertyChanging
				Me._StartCostAcct_CR = value
				Me.SendPropertyChanged("StartCostAcct_CR")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EndCostAcct_CR", DbType:="NVarChar(8)")>  _
	Public Property EndCostAcct_CR() As String
		Get
			Return Me._EndCostAcct_CR
		End Get
		Set
			If (String.Equals(Me._EndCostAcct_CR, value) = false) Then
				Me.SendPropertyChanging
				Me._EndCostAcct_CR = value
				Me.SendPropertyChanged("EndCostAcct_CR")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Open3", DbType:="NVarChar(50)")>  _
	Public Property Open3() As String
		Get
			Return Me._Open3
		End Get
		Set
			If (String.Equals(Me._Open3, value) = false) Then
				Me.SendPropertyChanging
				Me._Open3 = value
				Me.SendPropertyChanged("Open3")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Open4", DbType:="NVarChar(50)")>  _
	Public Property Open4() As String
		Get
			Return Me._Open4
		End Get
		Set
			If (String.Equals(Me._Open4, value) = false) Then
				Me.SendPropertyChanging
				Me._Open4 = value
				Me.SendPropertyChanged("Open4")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Open5", DbType:="NVarChar(50)")>  _
	Public Property Open5() As String
		Get
			Return Me._Open5
		End Get
		Set
			If (String.Equals(Me._Open5, value) = false) Then
				Me.SendPropertyChanging
				Me._Open5 = value
				Me.SendPropertyChanged("Open5")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PLSGrossProfit", DbType:="NVarChar(150)")>  _
	Public Property PLSGrossProfit() As String
		Get
			Return Me._PLSGrossProfit
		End Get
		Set
			If (String.Equals(Me._PLSGrossProfit, value) = false) Then
				Me.SendPropertyChanging
				Me._PLSGrossProfit = value
				Me.SendPropertyChanged("PLSGrossProfit")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PLSNetOperIncome", DbType:="NVarChar(150)")>  _
	Public Property PLSNetOperIncome() As String
		Get
			Return Me._PLSNetOperIncome
		End Get
		Set
			If (String.Equals(Me._PLSNetOperIncome, value) = false) Then
				Me.SendPropertyChanging
				Me._PLSNetOperIncome = value
				Me.SendPropertyChanged("PLSNetOperIncome")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PLSNetIncomeOrLoss", DbType:="NVarChar(150)")>  _
	Public Property PLSNetIncomeOrLoss() As String
		Get
			Return Me._PLSNetIncomeOrLoss
		End Get
		Set
			If (String.Equals(Me._PLSNetIncomeOrLoss, value) = false) Then
				Me.SendPropertyChanging
				Me._PLSNetIncomeOrLoss = value
				Me.SendPropertyChanged("PLSNetIncomeOrLoss")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BSNetProfitOrLoss", DbType:="NVarChar(150)")>  _
	Public Property BSNetProfitOrLoss() As String
		Get
			Return Me._BSNetProfitOrLoss
		End Get
		Set
			If (String.Equals(Me._BSNetProfitOrLoss, value) = false) Then
				Me.SendPropertyChanging
				Me._BSNetProfitOrLoss = value
				Me.SendPropertyChanged("BSNetProfitOrLoss")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CheckUnpostedItems", DbType:="Bit")>  _
	Public Property CheckUnpostedItems() As System.Nullable(Of Boolean)
		Get
			Return Me._CheckUnpostedItems
		End Get
		Set
			If (Me._CheckUnpostedItems.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._CheckUnpostedItems = value
				Me.SendPropertyChanged("CheckUnpostedItems")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ReportHeader1", DbType:="NVarChar(50)")>  _
	Public Property ReportHeader1() As String
		Get
			Return Me._ReportHeader1
		End Get
		Set
			If (String.Equals(Me._ReportHeader1, value) = false) Then
				Me.SendPropertyChanging
				Me._ReportHeader1 = value
				Me.SendPropertyChanged("ReportHeader1")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ReportHeader2", DbType:="NVarChar(50)")>  _
	Public Property ReportHeader2() As String
		Get
			Return Me._ReportHeader2
		End Get
		Set
			If (String.Equals(Me._ReportHeader2, value) = false) Then
				Me.SendPropertyChanging
				Me._ReportHeader2 = value
				Me.SendPropertyChanged("ReportHeader2")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ReportHeader3", DbType:="NVarChar(50)")>  _
	Public Property ReportHeader3() As String
		Get
			Return Me._ReportHeader3
		End Get
		Set
			If (String.Equals(Me._ReportHeader3, value) = false) Then
				Me.SendPropertyChanging
				Me._ReportHeader3 = value
				Me.SendPropertyChanged("ReportHeader3")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ReportHeader4", DbType:="NVarChar(50)")>  _
	Public Property ReportHeader4() As String
		Get
			Return Me._ReportHeader4
		End Get
		Set
			If (String.Equals(Me._ReportHeader4, value) = false) Then
				Me.SendPropertyChanging
				Me._ReportHeader4 = value
				Me.SendPropertyChanged("ReportHeader4")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
	Public Property Id() As Long
		Get
			Return Me._Id
		End Get
		Set
			' Long values cannot be Nothing, so a plain equality test is enough. Assigning the
			' current value again raises no events.
			If ((Me._Id = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._Id = value
				Me.SendPropertyChanged("Id")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RetainedDisplayedPeriod", DbType:="Bit")>  _
	Public Property RetainedDisplayedPeriod() As System.Nullable(Of Boolean)
		Get
			Return Me._RetainedDisplayedPeriod
		End Get
		Set
			If (Me._RetainedDisplayedPeriod.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._RetainedDisplayedPeriod = value
				Me.SendPropertyChanged("RetainedDisplayedPeriod")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TruncateCentsOnBalanceSheet", DbType:="Bit")>  _
	Public Property TruncateCentsOnBalanceSheet() As System.Nullable(Of Boolean)
		Get
			Return Me._TruncateCentsOnBalanceSheet
		End Get
		Set
			If (Me._TruncateCentsOnBalanceSheet.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._TruncateCentsOnBalanceSheet = value
				Me.SendPropertyChanged("TruncateCentsOnBalanceSheet")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PreviewChecksOnTheScreen", DbType:="Bit")>  _
	Public Property PreviewChecksOnTheScreen() As System.Nullable(Of Boolean)
		Get
			Return Me._PreviewChecksOnTheScreen
		End Get
		Set
			If (Me._PreviewChecksOnTheScreen.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._PreviewChecksOnTheScreen = value
				Me.SendPropertyChanged("PreviewChecksOnTheScreen")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RetainedMonth", DbType:="NVarChar(50)")>  _
	Public Property RetainedMonth() As String
		Get
			Return Me._RetainedMonth
		End Get
		Set
			If (String.Equals(Me._RetainedMonth, value) = false) Then
				Me.SendPropertyChanging
				Me._RetainedMonth = value
				Me.SendPropertyChanged("RetainedMonth")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RetainedYear", DbType:="NVarChar(50)")>  _
	Public Property RetainedYear() As String
		Get
			Return Me._RetainedYear
		End Get
		Set
			If (String.Equals(Me._RetainedYear, value) = false) Then
				Me.SendPropertyChanging
				Me._RetainedYear = value
				Me.SendPropertyChanged("RetainedYear")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DoNotIncrementCheckNumberInGL", DbType:="Bit")>  _
	Public Property DoNotIncrementCheckNumberInGL() As System.Nullable(Of Boolean)
		Get
			Return Me._DoNotIncrementCheckNumberInGL
		End Get
		Set
			If (Me._DoNotIncrementCheckNumberInGL.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._DoNotIncrementCheckNumberInGL = value
				Me.SendPropertyChanged("DoNotIncrementCheckNumberInGL")
			End If
		End Set
	End Property
	
	Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
	
	Protected Overridable Sub SendPropertyChanging()
		RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
	End Sub
	
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
		RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
	End Sub
End Class
