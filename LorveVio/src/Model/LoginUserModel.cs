/*
 * Plain holder for a signed-in user's name, role, ids and dashboard access text.
 */
namespace LorveVio.Model
{
    public class LoginUserModel
    {
        public string Username { get; set; } = string.Empty;
        public int UserRole { get; set; } = 0;
        public int UserId { get; set; } = 0;
        public int BranchId { get; set; } = 0;
        public string DashBoardAccess { get; set; } = string.Empty;
    }
}
