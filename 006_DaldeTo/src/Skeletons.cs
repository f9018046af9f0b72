using System.Windows.Forms;
namespace DaldeTo
{
    // SKELETON: replaced by the real form
    public class SearchRecord : Form { public int SelectOnly; public string SelectedSno = ""; public SearchRecord(string kind, string filter) { } }
    public class Pos : Form { public string ReportType = ""; public int BranchId; }
    public class DueReport : Form { public int BranchId; public string ReportExtraSearch = ""; }
    public class BusinessDone : Form { public int BranchId; }
    public class PayInSlip : Form { }
    public class SeizingList : Form { }
}
