/*
 * Unlike the other models, Sname is nullable and has no default value.
 */
namespace LorveVio.Model
{
    public class SubGroupModel
    {
        public int Id { get; set; }
        public int Group { get; set; }
        public string? Sname { get; set; }
    }
}
