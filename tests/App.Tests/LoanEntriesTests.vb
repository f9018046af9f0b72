Namespace DaldeTo.Tests

    ''' <summary>
    ''' Starts the program's data side as Main does, once for all tests, on the SQL Server
    ''' stand-in that the test command starts.
    ''' </summary>
    Friend Module Database
        Private started As Boolean

        Public Sub Start()
            If started Then Return
            Global.DaldeTo.Program.Start()
            Global.DaldeTo.ProjectFunction.SilentAlert = True
            started = True
        End Sub
    End Module

    ''' <summary>
    ''' Options > Loan Entries Not Passed in Account: the entries of an account are passed by the
    ''' Visual Basic SaveAllEmiinAc, called as the program calls it.
    ''' </summary>
    Public Class LoanEntriesTests
        Public Sub New()
            Database.Start()
        End Sub

        ''' <summary>
        ''' An account of the selected company whose vouchers, dated after the company's start, are
        ''' not yet passed: a loan payout of 50000 and a receipt of 2000 with a hand-loan payout of
        ''' 300 and overdue charges of 40.
        ''' </summary>
        Private Shared Function UnpassedAccount(method As Integer) As String
            Dim acno As String = "VB" & Guid.NewGuid().ToString("N").Substring(0, 20)
            Dim vdate As String = DataAccess.Companydtfrom.AddDays(1).ToString("yyyy-MM-dd")
            DataAccess.ExecuteByQuery($"INSERT INTO account (id, aname, company) VALUES ('{acno}', 'Hirer', {DataAccess.Companyid}); " &
                $"INSERT INTO vaccount (id, method) VALUES ('{acno}', {method}); " &
                "INSERT INTO vvoucher (id, acno, vdate, mode, vchtype, iamt, damt, piamt, pdamt, phamt, dueint, note, edate, userid) VALUES " &
                $"('{acno}L', '{acno}', '{vdate}', 'CASH1', 1, 0, 0, 50000, 0, 0, 0, 'Loan', '{vdate}', 'admin'), " &
                $"('{acno}R', '{acno}', '{vdate}', 'CASH1', 0, 2000, 0, 0, 0, 300, 40, 'EMI', '{vdate}', 'admin')")
            Return acno
        End Function

        ''' <summary>The passed entries of the account as "d_name c_name amount vchtype vchid".</summary>
        Private Shared Function Entries(acno As String) As String()
            Return DataAccess.GetRecordsByQuery($"SELECT d_name, c_name, amount, vchtype, vchid FROM voucher WHERE what = '{acno}' ORDER BY amount").Rows.Cast(Of DataRow)().
                Select(Function(r) $"{r("d_name")} {r("c_name")} {CDec(r("amount")):0} {r("vchtype")} {r("vchid")}").ToArray()
        End Function

        <Fact>
        Public Sub LoanEntriesPassTheUnpassedAccount()
            Dim acno As String = UnpassedAccount(0)
            Dim passing As New LorveVio.CustomFunction.FinanceFunction With {.Acno = acno, .VchId = 11}
            passing.SaveAllEmiinAc()
            ' Passing again replaces the entries rather than adding to them.
            passing.SaveAllEmiinAc()
            Dim dueInterest As String = "4D" & DataAccess.Companyid
            Assert.Equal({$"CASH1 {dueInterest} 40 Receipt 10", $"{acno} CASH1 300 Payment 12", $"CASH1 {acno} 2000 Receipt 10", $"{acno} CASH1 50000 Payment 11"}, Entries(acno))
        End Sub

        <Fact>
        Public Sub LoanEntriesOfMethodTwoSwapTheSides()
            Dim acno As String = UnpassedAccount(2)
            Call New LorveVio.CustomFunction.FinanceFunction With {.Acno = acno, .VchId = 11}.SaveAllEmiinAc()
            Dim dueInterest As String = "4D" & DataAccess.Companyid
            Assert.Equal({$"{dueInterest} CASH1 40 Payment 10", $"CASH1 {acno} 300 Receipt 12", $"{acno} CASH1 2000 Payment 10", $"CASH1 {acno} 50000 Receipt 11"}, Entries(acno))
        End Sub

        <Fact>
        Public Sub LoanEntriesOfAnEmptyAccountNumberDeleteNothing()
            Dim sno As String = Guid.NewGuid().ToString("N")
            DataAccess.ExecuteByQuery($"INSERT INTO voucher (sno, d_name, c_name, what, amount, vchid) VALUES ('{sno}', '', '', '', 1, 11)")
            Try
                Call New LorveVio.CustomFunction.FinanceFunction With {.Acno = "", .VchId = 11}.SaveAllEmiinAc()
                Assert.Equal(1, DataAccess.GetRecordsByQuery($"SELECT id FROM voucher WHERE sno = '{sno}'").Rows.Count)
            Finally
                DataAccess.ExecuteByQuery($"DELETE FROM voucher WHERE sno = '{sno}'")
            End Try
        End Sub
    End Class
End Namespace
