#pragma warning disable 1591

namespace WindowsApplication_GL.Business_Layer {
	using System;


	internal class MainAddressInfoTable {
		private string _address1;

		private string _address2;

		private string _city;

		private string _state;

		private string _zip;

		private string _phone;

		private string _fax;

		private string _email;

		private long _id;

		private string _contactPerson;

		private System.Nullable<System.DateTime> _createdDate;

		private System.Nullable<System.DateTime> _changedDate;

		public MainAddressInfoTable() {
			this.address1 = string.Empty;
			this.address2 = string.Empty;
			this.city = string.Empty;
			this.state = string.Empty;
			this.zip = string.Empty;
			this.phone = string.Empty;
			this.fax = string.Empty;
			this.email = string.Empty;
			this.id = 0L;
			this.contactPerson = string.Empty;
			this.createdDate = null;
			this.changedDate = null;
		}

		public string address1 {
			get => this._address1;
			set => this._address1 = value;
		}

		public string address2 {
			get => this._address2;
			set => this._address2 = value;
		}

		public string city {
			get => this._city;
			set => this._city = value;
		}

		public string state {
			get => this._state;
			set => this._state = value;
		}

		public string zip {
			get => this._zip;
			set => this._zip = value;
		}

		public string phone {
			get => this._phone;
			set => this._phone = value;
		}

		public string fax {
			get => this._fax;
			set => this._fax = value;
		}

		public string email {
			get => this._email;
			set => this._email = value;
		}

		public long id {
			get => this._id;
			set => this._id = value;
		}

		public string contactPerson {
			get => this._contactPerson;
			set => this._contactPerson = value;
		}

		public System.Nullable<System.DateTime> createdDate {
			get => this._createdDate;
			set => this._createdDate = value;
		}

		public System.Nullable<System.DateTime> changedDate {
			get => this._changedDate;
			set => this._changedDate = value;
		}
	}
}
#pragma warning restore 1591
