/*
 * Voucher record with no behaviour. Most amounts are whole-number ints, but seven amounts are
 * decimals held in private fields whose properties pass values through unchanged. Every date
 * defaults to the instance's creation time, so an unset date cannot be told apart from one set at
 * construction. Text caps apply only when a DataAnnotations validator runs.
 */
using System.ComponentModel.DataAnnotations;

namespace LorveVio.Model
{
    public class VvoucherModel
    {
        [StringLength(32)]
        public string Id { get; set; } = string.Empty;
        [StringLength(32)]
        public string Vchno { get; set; } = string.Empty;
        public DateTime Vdate { get; set; } = DateTime.Now;
        [StringLength(32)]
        public string Acno { get; set; } = string.Empty;
        [StringLength(32)]
        public string Mode { get; set; } = string.Empty;
        /// <summary>
        /// These int amounts hold whole units only; a fractional value must be rounded or truncated
        /// by the caller before assignment.
        /// </summary>
        public int Iamt { get; set; } = 0;
        public int Damt { get; set; } = 0;
        public int Hamt { get; set; } = 0;
        public int Dueint { get; set; } = 0;
        public int Ipaid { get; set; } = 0;
        public bool Bounce { get; set; } = false;
        public int Vchtype { get; set; } = 0;
        [StringLength(150)]
        public string Note { get; set; } = string.Empty;
        [StringLength(64)]
        public string Chqno { get; set; } = string.Empty;
        /// <summary>
        /// Each last-date and amount pair is split between an auto-property and a decimal backing
        /// field declared just below it.
        /// </summary>
        public DateTime Dlastdt { get; set; } = DateTime.Now;
        private decimal dlastamt; // optional - default is 0
        public DateTime Hlastdt { get; set; } = DateTime.Now;
        private decimal hlastamt; // optional - default is 0
        public int Rhpa { get; set; } = 0;
        public int Loss { get; set; } = 0;
        public bool Aclose { get; set; } = false;
        public int Aint { get; set; } = 0;
        public int Discount { get; set; } = 0;
        public int Piamt { get; set; } = 0;
        public int Pdamt { get; set; } = 0;
        public int Phamt { get; set; } = 0;
        public int Seizing { get; set; } = 0;
        /// <summary>
        /// Three parallel instalment slots, each holding a number, a date and an amount. An unused
        /// slot keeps 0, the creation time and 0.
        /// </summary>
        public int Emino1 { get; set; } = 0;
        public DateTime Emidt1 { get; set; } = DateTime.Now;
        private decimal emiamt1; // optional - default is 0
        public int Emino2 { get; set; } = 0;
        public DateTime Emidt2 { get; set; } = DateTime.Now;
        private decimal emiamt2; // optional - default is 0
        public int Emino3 { get; set; } = 0;
        public DateTime Emidt3 { get; set; } = DateTime.Now;
        private decimal emiamt3; // optional - default is 0
        public DateTime Edate { get; set; } = DateTime.Now;
        [StringLength(32)]
        public string Userid { get; set; } = string.Empty;
        /// <summary>
        /// Doc and Spayment follow the same pattern: a decimal starting at 0 and exposed unchanged
        /// through its property.
        /// </summary>
        private decimal doc; // optional - default is 0
        private decimal spayment; // optional - default is 0
        public int AMethod { get; set; } = 0;
        /// <summary>
        /// Pass-through with no rounding or sign check. The same holds for every decimal property
        /// below.
        /// </summary>
        public decimal Dlastamt
        {
            get
            {
                return dlastamt;
            }
            set
            {
                dlastamt = value;
            }
        }

        public decimal Hlastamt
        {
            get
            {
                return hlastamt;
            }
            set
            {
                hlastamt = value;
            }
        }

        public decimal Emiamt1
        {
            get
            {
                return emiamt1;
            }
            set
            {
                emiamt1 = value;
            }
        }

        public decimal Emiamt2
        {
            get
            {
                return emiamt2;
            }
            set
            {
                emiamt2 = value;
            }
        }

        public decimal Emiamt3
        {
            get
            {
                return emiamt3;
            }
            set
            {
                emiamt3 = value;
            }
        }

        public decimal Doc
        {
            get
            {
                return doc;
            }
            set
            {
                doc = value;
            }
        }

        public decimal Spayment
        {
            get
            {
                return spayment;
            }
            set
            {
                spayment = value;
            }
        }
    }
}
