#pragma warning disable 1591

namespace WindowsApplication_GL.Business_Layer {
	using System;


	public class LedgerTable {
		private string _checkNumber;

		private decimal _totalAmount;

		private string _vendorItemDesc;

		private string _additionalEntryDesc;

		private long _id;

		private System.Nullable<System.DateTime> _entryDate;

		private long _idVendor;

		private long _idJournal;

		private string _invoiceNumber;

		private System.Nullable<System.DateTime> _invoiceDate;

		private long _idMainCheckRegister;

		private short _ledgerTypeEntries;

		private long _postID;

		private System.Nullable<System.DateTime> _createDate;

		private System.Nullable<System.DateTime> _changedDate;

		private short _userID;

		private string _fromModule;

		private string _vendorNameForSortingOnly;

		public LedgerTable() {
			this.checkNumber = string.Empty;
			this.totalAmount = decimal.Zero;
			this.vendorItemDesc = string.Empty;
			this.additionalEntryDesc = string.Empty;
			this.id = 0L;
			this.entryDate = null;
			this.idVendor = 0L;
			this.idJournal = 0L;
			this.invoiceNumber = string.Empty;
			this.invoiceDate = null;
			this.idMainCheckRegister = 0L;
			this.ledgerTypeEntries = 0;
			this.fromModule = string.Empty;
			this.postID = 0L;
			this.createDate = null;
			this.changedDate = null;
			this.userID = 0;
			this.vendorNameForSortingOnly = string.Empty;
		}

		public string checkNumber {
			get => this._checkNumber;
			set => this._checkNumber = value;
		}

		public decimal totalAmount {
			get => this._totalAmount;
			set => this._totalAmount = value;
		}

		public string vendorItemDesc {
			get => this._vendorItemDesc;
			set => this._vendorItemDesc = value;
		}

		public string additionalEntryDesc {
			get => this._additionalEntryDesc;
			set => this._additionalEntryDesc = value;
		}

		public long id {
			get => this._id;
			set => this._id = value;
		}

		public System.Nullable<System.DateTime> entryDate {
			get => this._entryDate;
			set => this._entryDate = value;
		}

		public long idVendor {
			get => this._idVendor;
			set => this._idVendor = value;
		}

		public long idJournal {
			get => this._idJournal;
			set => this._idJournal = value;
		}

		public string invoiceNumber {
			get => this._invoiceNumber;
			set => this._invoiceNumber = value;
		}

		public System.Nullable<System.DateTime> invoiceDate {
			get => this._invoiceDate;
			set => this._invoiceDate = value;
		}

		public long idMainCheckRegister {
			get => this._idMainCheckRegister;
			set => this._idMainCheckRegister = value;
		}

		public short ledgerTypeEntries {
			get => this._ledgerTypeEntries;
			set => this._ledgerTypeEntries = value;
		}

		public long postID {
			get => this._postID;
			set => this._postID = value;
		}

		public System.Nullable<System.DateTime> createDate {
			get => this._createDate;
			set => this._createDate = value;
		}

		public System.Nullable<System.DateTime> changedDate {
			get => this._changedDate;
			set => this._changedDate = value;
		}

		public short userID {
			get => this._userID;
			set => this._userID = value;
		}

		public string fromModule {
			get => this._fromModule;
			set => this._fromModule = value;
		}

		public string vendorNameForSortingOnly {
			get => this._vendorNameForSortingOnly;
			set => this._vendorNameForSortingOnly = value;
		}
	}
}
#pragma warning restore 1591
