/*
 * Three short text fields capped by StringLength; the caps are checked only by validation, not on
 * assignment.
 */
using System.ComponentModel.DataAnnotations;

namespace LorveVio.Model
{
    public class AreaModel
    {
        [StringLength(32)]
        public string Id { get; set; } = string.Empty;
        [StringLength(32)]
        public string Area { get; set; } = string.Empty;
        [StringLength(20)]
        public string Pincode { get; set; } = string.Empty;
    }
}
