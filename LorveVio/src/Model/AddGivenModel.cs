/*
 * Five text fields, each capped by StringLength; the caps matter only when a DataAnnotations
 * validator runs, not on assignment.
 */
using System.ComponentModel.DataAnnotations;

namespace LorveVio.Model
{
    public class AddGivenModel
    {
        [StringLength(64)]
        public string Id { get; set; } = string.Empty;
        [StringLength(64)]
        public string SName { get; set; } = string.Empty;
        [StringLength(255)]
        public string SAddress { get; set; } = string.Empty;
        [StringLength(64)]
        public string Ph1 { get; set; } = string.Empty;
        [StringLength(64)]
        public string Ph2 { get; set; } = string.Empty;
    }
}
