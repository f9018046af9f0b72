/*
 * Plain record where only Id is marked Required. RequiredAttribute rejects empty strings by
 * default, so the string.Empty default fails validation until Id is set. Both dates start at the
 * instance's creation time.
 */
using System.ComponentModel.DataAnnotations;

namespace LorveVio.Model
{
    public class CibilModel
    {
        [Required]
        public string Id { get; set; } = string.Empty;
        public string Vno { get; set; } = string.Empty;
        public int Dues { get; set; } = 0;
        public DateTime Duesupto { get; set; } = DateTime.Now;
        public string Uid { get; set; } = string.Empty;
        public string Name { get; set; } = string.Empty;
        public DateTime Created { get; set; } = DateTime.Now;
        public string Mobile { get; set; } = string.Empty;
        public string Cid { get; set; } = string.Empty;
        public string Chassis { get; set; } = string.Empty;
    }
}
