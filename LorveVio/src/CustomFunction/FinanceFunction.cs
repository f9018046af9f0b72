using System.Data;
using DaldeTo;
using Microsoft.VisualBasic.CompilerServices;

namespace LorveVio.CustomFunction
{
    /// <summary>
    /// The finance rules of FinanceCalculation.Finance for one account, with the voucher kind, the
    /// customer's data set and the Visual Basic posting of all its entries.
    /// </summary>
    public class FinanceFunction : FinanceCalculation.Finance
    {
        /// <summary>The voucher kind to post (11 for loan entries).</summary>
        public new int VchId;

        /// <summary>The voucher that SaveEmiInAccount posts.</summary>
        public string VchSno { get => base.VchId; set => base.VchId = value; }

        public DataSet GetDataSet { get; private set; } = new DataSet();

        public int ReceiveEmi => ReceiveEMi;

        public void FillCustomerDataset() => GetDataSet = FinanceCalculation.FillCustomerDataset(Acno);

        /// <summary>Posts all entries of the account through the Visual Basic module of App.dll.</summary>
        public void SaveAllEmiinAc()
        {
            NewLateBinding.LateCall(null, Type.GetType("DaldeTo.FinanceFunction, App", true), "SaveAllEmiinAc", new object[] { Acno }, null, null, null, true);
        }
    }
}
