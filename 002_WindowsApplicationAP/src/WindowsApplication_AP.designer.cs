namespace WindowsApplication_AP
{
	using System.Data.Linq;
	using System.Data.Linq.Mapping;
	using System;
	using System.Collections.Generic;
	using System.ComponentModel;
	using System.Linq.Expressions;
	
	
	[global::System.Data.Linq.Mapping.TableAttribute()]
	public partial class PR_TaxDirectDepositInfo : INotifyPropertyChanging, INotifyPropertyChanged
	{
		private static PropertyChangingEventArgs emptyChangingEventArgs = new PropertyChangingEventArgs(String.Empty);
		
		private long _Id;
		
		private string _State;
		
		private string _RoutingNumber;
		
		private string _AccountNumber;
		
		private System.Nullable<bool> _FederalTax;
		
		private System.Nullable<System.DateTime> _CreateDate;
		
		private System.Nullable<System.DateTime> _ChangedDate;
		
    #region Extensibility Method Definitions
    partial void OnLoaded();
    partial void OnValidate(System.Data.Linq.ChangeAction action);
    partial void OnCreated();
    partial void OnIdChanging(long value);
    partial void OnIdChanged();
    partial void OnStateChanging(string value);
    partial void OnStateChanged();
    partial void OnRoutingNumberChanging(string value);
    partial void OnRoutingNumberChanged();
    partial void OnAccountNumberChanging(string value);
    partial void OnAccountNumberChanged();
    partial void OnFederalTaxChanging(System.Nullable<bool> value);
    partial void OnFederalTaxChanged();
    partial void OnCreateDateChanging(System.Nullable<System.DateTime> value);
    partial void OnCreateDateChanged();
    partial void OnChangedDateChanging(System.Nullable<System.DateTime> value);
    partial void OnChangedDateChanged();
    #endregion
		
		public PR_TaxDirectDepositInfo()
		{
			OnCreated();
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Name="id", Storage="_Id", AutoSync=AutoSync.OnInsert, DbType="BigInt NOT NULL IDENTITY", IsPrimaryKey=true, IsDbGenerated=true)]
		public long Id
		{
			get
			{
				return this._Id;
			}
			set
			{
				if ((this._Id != value))
				{
					this.OnIdChanging(value);
					this.SendPropertyChanging();
					this._Id = value;
					this.SendPropertyChanged("Id");
					this.OnIdChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_State", DbType="NVarChar(2)")]
		public string State
		{
			get
			{
				return this._State;
			}
			set
			{
				if ((this._State != value))
				{
					this.OnStateChanging(value);
					this.SendPropertyChanging();
					this._State = value;
					this.SendPropertyChanged("State");
					this.OnStateChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_RoutingNumber", DbType="NVarChar(50)")]
		public string RoutingNumber
		{
			get
			{
				return this._RoutingNumber;
			}
			set
			{
				if ((this._RoutingNumber != value))
				{
					this.OnRoutingNumberChanging(value);
					this.SendPropertyChanging();
					this._RoutingNumber = value;
					this.SendPropertyChanged("RoutingNumber");
					this.OnRoutingNumberChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_AccountNumber", DbType="NVarChar(50)")]
		public string AccountNumber
		{
			get
			{
				return this._AccountNumber;
			}
			set
			{
				if ((this._AccountNumber != value))
				{
					this.OnAccountNumberChanging(value);
					this.SendPropertyChanging();
					this._AccountNumber = value;
					this.SendPropertyChanged("AccountNumber");
					this.OnAccountNumberChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_FederalTax", DbType="Bit")]
		public System.Nullable<bool> FederalTax
		{
			get
			{
				return this._FederalTax;
			}
			set
			{
				if ((this._FederalTax != value))
				{
					this.OnFederalTaxChanging(value);
					this.SendPropertyChanging();
					this._FederalTax = value;
					this.SendPropertyChanged("FederalTax");
					this.OnFederalTaxChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_CreateDate", DbType="DateTime")]
		public System.Nullable<System.DateTime> CreateDate
		{
			get
			{
				return this._CreateDate;
			}
			set
			{
				if ((this._CreateDate != value))
				{
					this.OnCreateDateChanging(value);
					this.SendPropertyChanging();
					this._CreateDate = value;
					this.SendPropertyChanged("CreateDate");
					this.OnCreateDateChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_ChangedDate", DbType="DateTime")]
		public System.Nullable<System.DateTime> ChangedDate
		{
			get
			{
				return this._ChangedDate;
			}
			set
			{
				if ((this._ChangedDate != value))
				{
					this.OnChangedDateChanging(value);
					this.SendPropertyChanging();
					this._ChangedDate = value;
					this.SendPropertyChanged("ChangedDate");
					this.OnChangedDateChanged();
				}
			}
		}
		
		public event PropertyChangingEventHandler PropertyChanging;
		
		public event PropertyChangedEventHandler PropertyChanged;
		
		protected virtual void SendPropertyChanging()
		{
			if ((this.PropertyChanging != null))
			{
				this.PropertyChanging(this, emptyChangingEventArgs);
			}
		}
		
		protected virtual void SendPropertyChanged(String propertyName)
		{
			if ((this.PropertyChanged != null))
			{
				this.PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
			}
		}
	}

	[global::System.Data.Linq.Mapping.TableAttribute()]
	public partial class PR_TaxInformation : INotifyPropertyChanging, INotifyPropertyChanged
	{
		private static PropertyChangingEventArgs emptyChangingEventArgs = new PropertyChangingEventArgs(String.Empty);
		
		private System.Nullable<short> _Quarter;
		
		private System.Nullable<short> _Year;
		
		private string _State;
		
		private long _PostID;
		
		private long _Id;
		
		private System.Nullable<long> _IdDescription;
		
		private System.Nullable<long> _IdPayee;
		
		private System.Nullable<decimal> _TaxAmount;
		
		private System.Nullable<bool> _CombinedStateElectronicDeposit;
		
		private EntityRef<Main_CheckRegister> _Main_CheckRegister;
		
		private EntityRef<PR_Descriptions> _PR_Descriptions;
		
		private EntityRef<PR_TaxDepositPayeeInformation> _PR_TaxDepositPayeeInformation;

    #region Extensibility Method Definitions
    partial void OnLoaded();
    partial void OnValidate(System.Data.Linq.ChangeAction action);
    partial void OnCreated();
    partial void OnQuarterChanging(System.Nullable<short> value);
    partial void OnQuarterChanged();
    partial void OnYearChanging(System.Nullable<short> value);
    partial void OnYearChanged();
    partial void OnStateChanging(string value);
    partial void OnStateChanged();
    partial void OnPostIDChanging(long value);
    partial void OnPostIDChanged();
    partial void OnIdChanging(long value);
    partial void OnIdChanged();
    partial void OnIdDescriptionChanging(System.Nullable<long> value);
    partial void OnIdDescriptionChanged();
    partial void OnIdPayeeChanging(System.Nullable<long> value);
    partial void OnIdPayeeChanged();
    partial void OnTaxAmountChanging(System.Nullable<decimal> value);
    partial void OnTaxAmountChanged();
    partial void OnCombinedStateElectronicDepositChanging(System.Nullable<bool> value);
    partial void OnCombinedStateElectronicDepositChanged();
    #endregion
		
		public PR_TaxInformation()
		{
			this._Main_CheckRegister = default(EntityRef<Main_CheckRegister>);
			this._PR_Descriptions = default(EntityRef<PR_Descriptions>);
			this._PR_TaxDepositPayeeInformation = default(EntityRef<PR_TaxDepositPayeeInformation>);
			OnCreated();
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Quarter", DbType="SmallInt")]
		public System.Nullable<short> Quarter
		{
			get
			{
				return this._Quarter;
			}
			set
			{
				if ((this._Quarter != value))
				{
					this.OnQuarterChanging(value);
					this.SendPropertyChanging();
					this._Quarter = value;
					this.SendPropertyChanged("Quarter");
					this.OnQuarterChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Year", DbType="SmallInt")]
		public System.Nullable<short> Year
		{
			get
			{
				return this._Year;
			}
			set
			{
				if ((this._Year != value))
				{
					this.OnYearChanging(value);
					this.SendPropertyChanging();
					this._Year = value;
					this.SendPropertyChanged("Year");
					this.OnYearChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_State", DbType="NVarChar(2)")]
		public string State
		{
			get
			{
				return this._State;
			}
			set
			{
				if ((this._State != value))
				{
					this.OnStateChanging(value);
					this.SendPropertyChanging();
					this._State = value;
					this.SendPropertyChanged("State");
					this.OnStateChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_PostID", DbType="BigInt NOT NULL")]
		public long PostID
		{
			get
			{
				return this._PostID;
			}
			set
			{
				if ((this._PostID != value))
				{
					if (this._Main_CheckRegister.HasLoadedOrAssignedValue)
					{
						throw new System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException();
					}
					this.OnPostIDChanging(value);
					this.SendPropertyChanging();
					this._PostID = value;
					this.SendPropertyChanged("PostID");
					this.OnPostIDChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Name="id", Storage="_Id", AutoSync=AutoSync.OnInsert, DbType="BigInt NOT NULL IDENTITY", IsPrimaryKey=true, IsDbGenerated=true)]
		public long Id
		{
			get
			{
				return this._Id;
			}
			set
			{
				if ((this._Id != value))
				{
					this.OnIdChanging(value);
					this.SendPropertyChanging();
					this._Id = value;
					this.SendPropertyChanged("Id");
					this.OnIdChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Name="idDescription", Storage="_IdDescription", DbType="BigInt")]
		public System.Nullable<long> IdDescription
		{
			get
			{
				return this._IdDescription;
			}
			set
			{
				if ((this._IdDescription != value))
				{
					this.OnIdDescriptionChanging(value);
					this.SendPropertyChanging();
					this._IdDescription = value;
					this.SendPropertyChanged("IdDescription");
					this.OnIdDescriptionChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Name="idPayee", Storage="_IdPayee", DbType="BigInt")]
		public System.Nullable<long> IdPayee
		{
			get
			{
				return this._IdPayee;
			}
			set
			{
				if ((this._IdPayee != value))
				{
					this.OnIdPayeeChanging(value);
					this.SendPropertyChanging();
					this._IdPayee = value;
					this.SendPropertyChanged("IdPayee");
					this.OnIdPayeeChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_TaxAmount", DbType="Decimal(18,2)")]
		public System.Nullable<decimal> TaxAmount
		{
			get
			{
				return this._TaxAmount;
			}
			set
			{
				if ((this._TaxAmount != value))
				{
					this.OnTaxAmountChanging(value);
					this.SendPropertyChanging();
					this._TaxAmount = value;
					this.SendPropertyChanged("TaxAmount");
					this.OnTaxAmountChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_CombinedStateElectronicDeposit", DbType="Bit")]
		public System.Nullable<bool> CombinedStateElectronicDeposit
		{
			get
			{
				return this._CombinedStateElectronicDeposit;
			}
			set
			{
				if ((this._CombinedStateElectronicDeposit != value))
				{
					this.OnCombinedStateElectronicDepositChanging(value);
					this.SendPropertyChanging();
					this._CombinedStateElectronicDeposit = value;
					this.SendPropertyChanged("CombinedStateElectronicDeposit");
					this.OnCombinedStateElectronicDepositChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.AssociationAttribute(Name="CheckID", Storage="_Main_CheckRegister", ThisKey="PostID,PostID,PostID", OtherKey="Id,Id,Id", IsForeignKey=true)]
		public Main_CheckRegister Main_CheckRegister
		{
			get
			{
				return this._Main_CheckRegister.Entity;
			}
			set
			{
				Main_CheckRegister previousValue = this._Main_CheckRegister.Entity;
				if (((previousValue != value) 
							|| (this._Main_CheckRegister.HasLoadedOrAssignedValue == false)))
				{
					this.SendPropertyChanging();
					if ((previousValue != null))
					{
						this._Main_CheckRegister.Entity = null;
						previousValue.PR_TaxInformation.Remove(this);
					}
					this._Main_CheckRegister.Entity = value;
					if ((value != null))
					{
						value.PR_TaxInformation.Add(this);
						this._PostID = value.Id;
						this._PostID = value.Id;
						this._PostID = value.Id;
					}
					else
					{
						this._PostID = default(long);
						this._PostID = default(long);
						this._PostID = default(long);
					}
					this.SendPropertyChanged("Main_CheckRegister");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.AssociationAttribute(Name="DescriptionID", Storage="_PR_Descriptions", ThisKey="IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription", OtherKey="Id,Id,Id,Id,Id,Id,Id,Id,Id", IsForeignKey=true)]
		public PR_Descriptions PR_Descriptions
		{
			get
			{
				return this._PR_Descriptions.Entity;
			}
			set
			{
				PR_Descriptions previousValue = this._PR_Descriptions.Entity;
				if (((previousValue != value) 
							|| (this._PR_Descriptions.HasLoadedOrAssignedValue == false)))
				{
					this.SendPropertyChanging();
					if ((previousValue != null))
					{
						this._PR_Descriptions.Entity = null;
						previousValue.PR_TaxInformation.Remove(this);
					}
					this._PR_Descriptions.Entity = value;
					if ((value != null))
					{
						value.PR_TaxInformation.Add(this);
						this._IdDescription = value.Id;
						this._IdDescription = value.Id;
						this._IdDescription = value.Id;
						this._IdDescription = value.Id;
						this._IdDescription = value.Id;
						this._IdDescription = value.Id;
						this._IdDescription = value.Id;
						this._IdDescription = value.Id;
						this._IdDescription = value.Id;
					}
					else
					{
						this._IdDescription = default(Nullable<long>);
						this._IdDescription = default(Nullable<long>);
						this._IdDescription = default(Nullable<long>);
						this._IdDescription = default(Nullable<long>);
						this._IdDescription = default(Nullable<long>);
						this._IdDescription = default(Nullable<long>);
						this._IdDescription = default(Nullable<long>);
						this._IdDescription = default(Nullable<long>);
						this._IdDescription = default(Nullable<long>);
					}
					this.SendPropertyChanged("PR_Descriptions");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.AssociationAttribute(Name="PayeeID", Storage="_PR_TaxDepositPayeeInformation", ThisKey="IdPayee", OtherKey="Id", IsForeignKey=true)]
		public PR_TaxDepositPayeeInformation PR_TaxDepositPayeeInformation
		{
			get
			{
				return this._PR_TaxDepositPayeeInformation.Entity;
			}
			set
			{
				PR_TaxDepositPayeeInformation previousValue = this._PR_TaxDepositPayeeInformation.Entity;
				if (((previousValue != value) 
							|| (this._PR_TaxDepositPayeeInformation.HasLoadedOrAssignedValue == false)))
				{
					this.SendPropertyChanging();
					if ((previousValue != null))
					{
						this._PR_TaxDepositPayeeInformation.Entity = null;
						previousValue.PR_TaxInformation.Remove(this);
					}
					this._PR_TaxDepositPayeeInformation.Entity = value;
					if ((value != null))
					{
						value.PR_TaxInformation.Add(this);
						this._IdPayee = value.Id;
					}
					else
					{
						this._IdPayee = default(Nullable<long>);
					}
					this.SendPropertyChanged("PR_TaxDepositPayeeInformation");
				}
			}
		}
		
		public event PropertyChangingEventHandler PropertyChanging;
		
		public event PropertyChangedEventHandler PropertyChanged;
		
		protected virtual void SendPropertyChanging()
		{
			if ((this.PropertyChanging != null))
			{
				this.PropertyChanging(this, emptyChangingEventArgs);
			}
		}
		
		protected virtual void SendPropertyChanged(String propertyName)
		{
			if ((this.PropertyChanged != null))
			{
				this.PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
			}
		}
	}
}
#pragma warning restore 1591
