/*
 * Account record whose text fields carry StringLength limits for DataAnnotations validation. The
 * setters never enforce those limits, so an over-long value is kept until a validator or model
 * binding checks the object. Three decimal amounts use explicit private backing fields, but their
 * properties only pass values through, exactly like auto-properties.
 */
using System.ComponentModel.DataAnnotations;

namespace LorveVio.Model
{
    public class AccountModel
    {
        /// <summary>
        /// The limit applies only when the object is validated; assigning a longer string succeeds
        /// silently.
        /// </summary>
        [StringLength(64)]
        public string Id { get; set; } = string.Empty;
        public bool Lock { get; set; } = false;
        public int Fgroup { get; set; } = 0;
        public int Sgroup { get; set; } = 0;
        [StringLength(64)]
        public string Aname { get; set; } = string.Empty;
        [StringLength(255)]
        public string Address { get; set; } = string.Empty;
        [StringLength(32)]
        public string Mobile { get; set; } = string.Empty;
        [StringLength(32)]
        public string Anote { get; set; } = string.Empty;
        [StringLength(64)]
        public string Gstno { get; set; } = string.Empty;
        [StringLength(32)]
        public string Person { get; set; } = string.Empty;
        [StringLength(32)]
        public string Area { get; set; } = string.Empty;
        /// <summary>
        /// A decimal field starts at 0 without an initializer and is reached only through Opening.
        /// </summary>
        private decimal opening; // optional - default is 0
        public bool Dc { get; set; } = false;
        public int Company { get; set; } = 0;
        /// <summary>
        /// Defaults to the moment the instance is constructed, not to when it was saved.
        /// </summary>
        public DateTime Edited { get; set; } = DateTime.Now;
        [StringLength(32)]
        public string Userid { get; set; } = string.Empty;
        private decimal cbounce; // optional - default is 0
        private decimal cbParty; // optional - default is 0
        [StringLength(50)]
        public string UMRN { get; set; } = string.Empty;
        [StringLength(60)]
        public string BACNAME { get; set; } = string.Empty;
        [StringLength(32)]
        public string BIFSC { get; set; } = string.Empty;
        [StringLength(50)]
        public string BACNO { get; set; } = string.Empty;
        [StringLength(50)]
        public string BREFID { get; set; } = string.Empty;
        [StringLength(32)]
        public string SCODE { get; set; } = string.Empty;

        public decimal Cbounce
        {
            get
            {
                return cbounce;
            }
            set
            {
                cbounce = value;
            }
        }

        public decimal CbParty
        {
            get
            {
                return cbParty;
            }
            set
            {
                cbParty = value;
            }
        }

        /// <summary>
        /// No rounding, sign or range check is done, so negative or fractional amounts are stored
        /// as given.
        /// </summary>
        public decimal Opening
        {
            get
            {
                return opening;
            }
            set
            {
                opening = value;
            }
        }
    }
}
