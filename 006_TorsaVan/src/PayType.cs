/*
 * Holds one pay type's settings as an in-memory record: fourteen boolean flags, a long id, a long
 * description id, two optional timestamps and an int flag field. The constructor sets every value
 * to false, zero or null. Each property setter writes its backing field only when the new value
 * differs, and does nothing else, so assigning a property never validates, notifies or persists
 * anything. Nothing in this file loads or saves the record; callers fill and read it only through
 * the properties.
 */
using System;
using System.Data.Linq;
using System.Data.Linq.Mapping;

namespace TorsaVan
{
	/// <summary>
	/// Internal, so only code in this assembly can create or read these records.
	/// </summary>
	internal class PayType
	{
		/// <summary>
		/// Each underscore field backs the public property of the same name, one to one.
		/// </summary>
		private bool _FWT;
		private bool _FICA;
		private bool _FUTA;
		private bool _MED;
		private bool _SWT;
		private bool _SUI;
		private bool _SDI;
		private bool _Local;
		private bool _OLocal;
		private bool _EFICA;
		private bool _EMED;
		private bool _WC;
		private bool _AccrueVacation;
		private bool _AllowChange;
		private long _id;
		private long _idDescription;
		private System.Nullable<System.DateTime> _CreateDate;
		private System.Nullable<System.DateTime> _ChangedDate;
		private int _PayTypeFlagInfo;

		/// <summary>
		/// These are the values C# already gives the fields by default, so a new instance has every
		/// flag off, both ids at 0 and both dates null.
		/// </summary>
		public PayType()
		{
			this.FWT = false;
			this.FICA = false;
			this.FUTA = false;
			this.MED = false;
			this.SWT = false;
			this.SUI = false;
			this.SDI = false;
			this.Local = false;
			this.OLocal = false;
			this.EFICA = false;
			this.EMED = false;
			this.WC = false;
			this.AccrueVacation = false;
			this.AllowChange = false;
			this.id = 0;
			this.idDescription = 0;
			this.CreateDate = ((System.Nullable<System.DateTime>)(null));
			this.ChangedDate = ((System.Nullable<System.DateTime>)(null));
			this.PayTypeFlagInfo = 0;
		}

		public bool FWT
		{
			get
			{
				return this._FWT;
			}
			set
			{
				// The inequality check makes assigning the current value a no-op; every setter in
				// this class follows the same pattern.
				if ((this._FWT != value))
				{
					this._FWT = value;
				}
			}
		}

		public bool FICA
		{
			get
			{
				return this._FICA;
			}
			set
			{
				if ((this._FICA != value))
				{
					this._FICA = value;
				}
			}
		}

		public bool FUTA
		{
			get
			{
				return this._FUTA;
			}
			set
			{
				if ((this._FUTA != value))
				{
					this._FUTA = value;
				}
			}
		}

		public bool MED
		{
			get
			{
				return this._MED;
			}
			set
			{
				if ((this._MED != value))
				{
					this._MED = value;
				}
			}
		}

		public bool SWT
		{
			get
			{
				return this._SWT;
			}
			set
			{
				if ((this._SWT != value))
				{
					this._SWT = value;
				}
			}
		}

		public bool SUI
		{
			get
			{
				return this._SUI;
			}
			set
			{
				if ((this._SUI != value))
				{
					this._SUI = value;
				}
			}
		}

		public bool SDI
		{
			get
			{
				return this._SDI;
			}
			set
			{
				if ((this._SDI != value))
				{
					this._SDI = value;
				}
			}
		}

		public bool Local
		{
			get
			{
				return this._Local;
			}
			set
			{
				if ((this._Local != value))
				{
					this._Local = value;
				}
			}
		}

		public bool OLocal
		{
			get
			{
				return this._OLocal;
			}
			set
			{
				if ((this._OLocal != value))
				{
					this._OLocal = value;
				}
			}
		}

		public bool EFICA
		{
			get
			{
				return this._EFICA;
			}
			set
			{
				if ((this._EFICA != value))
				{
					this._EFICA = value;
				}
			}
		}

		public bool EMED
		{
			get
			{
				return this._EMED;
			}
			set
			{
				if ((this._EMED != value))
				{
					this._EMED = value;
				}
			}
		}

		public bool WC
		{
			get
			{
				return this._WC;
			}
			set
			{
				if ((this._WC != value))
				{
					this._WC = value;
				}
			}
		}

		public bool AccrueVacation
		{
			get
			{
				return this._AccrueVacation;
			}
			set
			{
				if ((this._AccrueVacation != value))
				{
					this._AccrueVacation = value;
				}
			}
		}

		public bool AllowChange
		{
			get
			{
				return this._AllowChange;
			}
			set
			{
				if ((this._AllowChange != value))
				{
					this._AllowChange = value;
				}
			}
		}

		/// <summary>
		/// Both ids are long and start at 0, so 0 marks a record that has not been given an id.
		/// </summary>
		public long id
		{
			get
			{
				return this._id;
			}
			set
			{
				if ((this._id != value))
				{
					this._id = value;
				}
			}
		}

		public long idDescription
		{
			get
			{
				return this._idDescription;
			}
			set
			{
				if ((this._idDescription != value))
				{
					this._idDescription = value;
				}
			}
		}

		public System.Nullable<System.DateTime> CreateDate
		{
			get
			{
				return this._CreateDate;
			}
			set
			{
				// Lifted nullable comparison: null against null counts as equal and null against
				// any date counts as different. DateTime equality compares ticks only, so a value
				// that differs from the stored one only in Kind is not written and the old Kind
				// stays.
				if ((this._CreateDate != value))
				{
					this._CreateDate = value;
				}
			}
		}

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
					this._ChangedDate = value;
				}
			}
		}

		/// <summary>
		/// An int stored as given and 0 by default; this class does not interpret its value.
		/// </summary>
		public int PayTypeFlagInfo
		{
			get
			{
				return this._PayTypeFlagInfo;
			}
			set
			{
				if ((this._PayTypeFlagInfo != value))
				{
					this._PayTypeFlagInfo = value;
				}
			}
		}
	}
}
