/*
 * Plain record with no validation attributes; both dates default to the time the instance is
 * created.
 */
namespace LorveVio.Model
{
    public class DuserDefineModel
    {
        public int Id { get; set; } = 0;
        public int UId { get; set; } = 0;
        public DateTime UDate { get; set; } = DateTime.Now;
        public string Note { get; set; } = string.Empty;
        public string Acno { get; set; } = string.Empty;
        public DateTime EditDate { get; set; } = DateTime.Now;
        public string Userid { get; set; } = string.Empty;
    }
}
