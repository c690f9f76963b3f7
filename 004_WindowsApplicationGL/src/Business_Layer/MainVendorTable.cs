/*
 * Carries one vendor record: identifiers, a link to an address row through idAddressInfo, payment
 * and discount terms, type1099 and boxNumber1099, an active flag and optional create and change
 * timestamps. Every value sits in a private field behind a plain get/set property with no checks.
 * Any value is stored as given, including null strings, negative terms or an out-of-range
 * percentage. The constructor is the only place that sets values on its own; after that, callers
 * own every field.
 */
using System;
using System.Diagnostics;
using System.Runtime.CompilerServices;

namespace WindowsApplication_GL.Business_Layer
{
	internal class MainVendorTable
	{
		/// <summary>
		/// Backing fields are hidden from debugger variable windows, so the properties are what a
		/// debugger shows.
		/// </summary>
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private string _accountNumber;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private string _comments;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private string _federalId;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private int _paymentTerms;

		/// <summary>
		/// Held as float, so a value such as 0.1 is stored only approximately; convert it
		/// deliberately before mixing it with decimal amounts.
		/// </summary>
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private float _discountPercentage;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private int _numberOfDaysForDiscount;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private string _type1099;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private string _boxNumber1099;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private string _vendorID;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private string _vendorName;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private long _id;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private long _idAddressInfo;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private bool _activeVendor;

		/// <summary>
		/// Nullable: null means no timestamp is recorded. The class never fills either date itself,
		/// so callers must assign them.
		/// </summary>
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private DateTime? _createDate;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private DateTime? _changeDate;

		public string accountNumber
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return this._accountNumber;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				this._accountNumber = value;
			}
		}

		public string comments
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return this._comments;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				this._comments = value;
			}
		}

		public string federalId
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return this._federalId;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				this._federalId = value;
			}
		}

		/// <summary>
		/// Plain int with no range check; zero is the starting value and negative numbers are
		/// accepted as well.
		/// </summary>
		public int paymentTerms
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return this._paymentTerms;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				this._paymentTerms = value;
			}
		}

		public float discountPercentage
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return this._discountPercentage;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				this._discountPercentage = value;
			}
		}

		/// <summary>
		/// Independent of discountPercentage: setting one does not touch the other, so keeping the
		/// pair consistent is up to callers.
		/// </summary>
		public int numberOfDaysForDiscount
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return this._numberOfDaysForDiscount;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				this._numberOfDaysForDiscount = value;
			}
		}

		public string type1099
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return this._type1099;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				this._type1099 = value;
			}
		}

		public string boxNumber1099
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return this._boxNumber1099;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				this._boxNumber1099 = value;
			}
		}

		public string vendorID
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return this._vendorID;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				this._vendorID = value;
			}
		}

		public string vendorName
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return this._vendorName;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				this._vendorName = value;
			}
		}

		public long id
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return this._id;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				this._id = value;
			}
		}

		public long idAddressInfo
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return this._idAddressInfo;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				this._idAddressInfo = value;
			}
		}

		public bool activeVendor
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return this._activeVendor;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				this._activeVendor = value;
			}
		}

		public DateTime? createDate
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return this._createDate;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				this._createDate = value;
			}
		}

		public DateTime? changeDate
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return this._changeDate;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				this._changeDate = value;
			}
		}

		/// <summary>
		/// Strings start as string.Empty rather than null, so a fresh object can be read for Length
		/// or concatenated without null checks. Callers can still set null later through the
		/// setters.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public MainVendorTable()
		{
			this.accountNumber = string.Empty;
			this.comments = string.Empty;
			this.federalId = string.Empty;
			this.paymentTerms = 0;
			this.discountPercentage = 0f;
			this.numberOfDaysForDiscount = 0;
			// type1099 is the only string that starts non-empty, holding a fixed marker value.
			// Code that tests it for emptiness will see a new vendor as having a value.
			this.type1099 = "TYPE1099_DEFAULT";
			this.boxNumber1099 = string.Empty;
			this.vendorID = string.Empty;
			this.vendorName = string.Empty;
			this.id = 0L;
			this.idAddressInfo = 0L;
			// A new vendor starts inactive and counts as active only once activeVendor is set to
			// true.
			this.activeVendor = false;
			// default(DateTime?) is null, so HasValue is false for both dates until they are
			// assigned.
			this.createDate = default(DateTime?);
			this.changeDate = default(DateTime?);
		}
	}
}
