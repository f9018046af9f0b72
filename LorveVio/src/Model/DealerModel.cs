/*
 * Six text fields, each capped by StringLength for validation. Nothing is checked on assignment,
 * so over-long values persist until a validator runs.
 */
using System.ComponentModel.DataAnnotations;

namespace LorveVio.Model
{
    public class DealerModel
    {
        [StringLength(64)]
        public string Id { get; set; } = string.Empty;
        [StringLength(64)]
        public string Shop { get; set; } = string.Empty;
        [StringLength(64)]
        public string Dname { get; set; } = string.Empty;
        [StringLength(255)]
        public string Daddress { get; set; } = string.Empty;
        [StringLength(64)]
        public string Ph1 { get; set; } = string.Empty;
        [StringLength(64)]
        public string Ph2 { get; set; } = string.Empty;
    }
}
