using System.Windows.Forms;
namespace DaldeTo
{
    // TEMPORARY compile placeholders for the forms RSPAccount opens that issue 5 writes for real;
    // this file is deleted when those land.
    public class Address : Form { public Address(string id) { } }
    public class HpCreate : Form { public HpCreate(string acno) { } }
    public class EmiReceive : Form { public EmiReceive(string vchId, string acno) { } }
    public class Vehicle : Form { public Vehicle(string id) { } }
}
