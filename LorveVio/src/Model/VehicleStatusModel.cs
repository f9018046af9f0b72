/*
 * Pairs an int id with a name capped at 64 characters for validation.
 */
using System.ComponentModel.DataAnnotations;

namespace LorveVio.Model
{
    public class VehicleStatusModel
    {
        public int Id { get; set; } = 0;
        [StringLength(64)]
        public string Sname { get; set; } = string.Empty;
    }
}
