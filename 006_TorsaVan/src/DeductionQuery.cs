/*
 * Pairs a single-precision amount with an integer EmpId, both zero on construction, as a small
 * settable data holder.
 */
namespace TorsaVan
{
    internal class DeductionQuery
    {
        /// <summary>
        /// Instantiate a [DeductionQuery] structure.
        /// </summary>
        public DeductionQuery()
        {
            Amount = 0;
            EmpId = 0;
        }

        public float Amount { get; set; }

        public int EmpId { get; set; }
    }
}
