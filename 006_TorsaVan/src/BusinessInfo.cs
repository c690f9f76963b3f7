/*
 * Describes a company record: identifiers, owner, an activity flag, create and change timestamps,
 * bank and deposit details, and a number tied to a separate address record. The constructor sets
 * every string to string.Empty, both ids to zero, the flag to false and both dates to null, so a
 * new instance holds no null strings. The address is tied by a long value of the same type as
 * AddressInfo.id, not by an object reference.
 */
using System;

namespace TorsaVan
{
    class BusinessInfo
    {
        public string BusinessId { get; set; }
        public string FederalId { get; set; }
        public string BusinessName { get; set; }
        public string OwnerName { get; set; }
        public long id { get; set; }
        /// <summary>
        /// Holds only a number, so nothing in this class loads or checks a matching AddressInfo;
        /// zero is the starting value.
        /// </summary>
        public long idAddressInfo { get; set; }
        public string CustomerOwner { get; set; }
        public bool ActiveCompany { get; set; }
        /// <summary>
        /// Nullable, so an unset date stays distinct from any real one; the constructor uses null
        /// rather than DateTime.MinValue for both dates.
        /// </summary>
        public DateTime? CreateDate { get; set; }
        public DateTime? ChangedDate { get; set; }
        public string AlternativeCompanyID { get; set; }
        public string NameOfBank { get; set; }
        public string RoutingOrTransitNumber { get; set; }
        public string AccountNumber { get; set; }
        public string OverrideOriginName { get; set; }
        public string OverrideOriginNumber { get; set; }
        public string OverrideRoutingOrTransitNumber { get; set; }
        public string FederalReserveNumber { get; set; }
        public string EFTPSPhone { get; set; }
        public string EFTPSPin { get; set; }
        public string DirectDepositName { get; set; }
        public string SoleProprietorSSN { get; set; }

        /// <summary>
        /// Every string here starts as string.Empty rather than null, so code reading a new record
        /// gets empty text instead of a NullReferenceException.
        /// </summary>
        public BusinessInfo()
        {
            this.id                             = 0;
            this.idAddressInfo                  = 0;
            this.BusinessId                     = string.Empty;
            this.FederalId                      = string.Empty;
            this.BusinessName                   = string.Empty;
            this.OwnerName                      = string.Empty;
            this.CustomerOwner                  = string.Empty;
            // A new record starts inactive until ActiveCompany is set to true.
            this.ActiveCompany                  = false;
            this.CreateDate                     = null;
            this.ChangedDate                    = null;
            this.AlternativeCompanyID           = string.Empty;
            this.NameOfBank                     = string.Empty;
            this.RoutingOrTransitNumber         = string.Empty;
            this.AccountNumber                  = string.Empty;
            this.OverrideOriginName             = string.Empty;
            this.OverrideOriginNumber           = string.Empty;
            this.OverrideRoutingOrTransitNumber = string.Empty;
            this.FederalReserveNumber           = string.Empty;
            this.EFTPSPhone                     = string.Empty;
            this.EFTPSPin                       = string.Empty;
            this.DirectDepositName              = string.Empty;
            this.SoleProprietorSSN              = string.Empty;
        }


    }
}
