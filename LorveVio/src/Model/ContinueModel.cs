/*
 * Plain record with length-capped text. Cdate and Emidt start at DateTime.MinValue as an unset
 * marker, while Edate starts at the creation time. The amount is a whole-number int, and caps
 * apply only under validation.
 */
using System.ComponentModel.DataAnnotations;

namespace LorveVio.Model
{
    public class ContinueModel
    {
        [StringLength(32)]
        public string Id { get; set; } = string.Empty;
        public DateTime Cdate { get; set; } = DateTime.MinValue;
        [StringLength(32)]
        public string Acno { get; set; } = string.Empty;
        public int Cmonth { get; set; } = 0;
        public DateTime Emidt { get; set; } = DateTime.MinValue;
        [StringLength(40)]
        public string Cnote { get; set; } = string.Empty;
        [StringLength(40)]
        public string Mode { get; set; } = string.Empty;
        public int Amount { get; set; } = 0;
        public DateTime Edate { get; set; } = DateTime.Now;
        [StringLength(20)]
        public string Userid { get; set; } = string.Empty;
    }
}
