#pragma warning disable 1591

namespace WindowsApplication_GL.Business_Layer {
	internal class MainBusinessInfoTable {
		private string _businessID;

		private string _federalID;

		private string _businessName;

		private string _ownerName;

		private long _id;

		private long _idAddressInfo;

		private string _customerOwner;

		public MainBusinessInfoTable() {
			this.businessID = string.Empty;
			this.federalID = string.Empty;
			this.businessName = string.Empty;
			this.ownerName = string.Empty;
			this.id = 0L;
			this.idAddressInfo = 0L;
			this.customerOwner = string.Empty;
		}

		public string businessID {
			get => this._businessID;
			set => this._businessID = value;
		}

		public string federalID {
			get => this._federalID;
			set => this._federalID = value;
		}

		public string businessName {
			get => this._businessName;
			set => this._businessName = value;
		}

		public string ownerName {
			get => this._ownerName;
			set => this._ownerName = value;
		}

		public long id {
			get => this._id;
			set => this._id = value;
		}

		public long idAddressInfo {
			get => this._idAddressInfo;
			set => this._idAddressInfo = value;
		}

		public string customerOwner {
			get => this._customerOwner;
			set => this._customerOwner = value;
		}
	}
}
#pragma warning restore 1591
