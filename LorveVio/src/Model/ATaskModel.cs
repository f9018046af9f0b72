/*
 * Plain property bag for a task entry, with no behaviour. Text starts empty and numbers start at
 * zero, and Date takes the local time at which the instance is created.
 */
namespace LorveVio.Model
{
    public class ATaskModel
    {
        public int Id { get; set; } = 0;
        public DateTime Date { get; set; } = DateTime.Now;
        public string Title { get; set; } = string.Empty;
        public string Message { get; set; } = string.Empty;
        public string TNote { get; set; } = string.Empty;
        public string Fstatus { get; set; } = string.Empty;
        public bool Fclose { get; set; } = false;
        public int Role { get; set; } = 0;
        public string Userid { get; set; } = string.Empty;
        public string SubTitle { get; set; } = string.Empty;
        public int Count { get; set; } = 0;
    }
}
