/*
 * Holds one department record in memory: five private backing fields, each read and written
 * directly by a public property with no checks. The constructor starts both text fields as empty
 * strings, id at zero and both dates without a value, and nothing in the class links one field to
 * another.
 */
namespace WindowsApplication_AP.Business_Layer
{
    using System;
    using System.Data.Linq;
    using System.Data.Linq.Mapping;
    using System.Diagnostics;
    using System.Runtime.CompilerServices;

    internal class MainDepartments
    {
        /// <summary>
        /// Backing fields are hidden from debugger windows by DebuggerBrowsable Never; only the
        /// properties show while debugging.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private string _departmentID;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private string _departmentName;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private long _id;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private DateTime? _createDate;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private DateTime? _changeDate;

        [MethodImpl(MethodImplOptions.NoInlining)]
        public MainDepartments()
        {
            // departmentID is text, separate from the numeric id property; the two are stored
            // independently and nothing keeps them in step.
            this.departmentID = string.Empty;
            this.departmentName = string.Empty;
            this.id = 0L;
            this.createDate = new DateTime?();
            // new DateTime?() leaves changeDate without a value, so reading .Value before it is
            // set throws InvalidOperationException.
            this.changeDate = new DateTime?();
        }

        public System.DateTime? changeDate
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._changeDate;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                // The setter accepts null, so a cleared change date can be written back.
                this._changeDate = value;
            }
        }

        public System.DateTime? createDate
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

        public string departmentID
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._departmentID;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                this._departmentID = value;
            }
        }

        public string departmentName
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._departmentName;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                this._departmentName = value;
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
    }
}
