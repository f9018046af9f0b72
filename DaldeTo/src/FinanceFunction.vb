' Rebuilds the posted ledger entries in voucher for one account from its rows in vvoucher. The
' single method deletes earlier generated entries for that account, then builds one batch of
' INSERT…SELECT statements, one for each amount column on vvoucher. Column order and the
' Receipt/Payment labels depend on the account's method. Placeholders are substituted afterwards
' and the batch runs in one call.
Namespace DaldeTo
Module FinanceFunction
    Public Sub SaveAllEmiinAc(ByVal Acno As String) 'for all entries in a/c
        ' An empty account number posts nothing and deletes nothing.
        If Acno.Length = 0 Then Exit Sub
        ' Quotes are doubled because the account number is pasted straight into SQL text below.
        Dim safeAcno As String = Acno.Replace("'", "''")
        ' Each ledger code is a fixed prefix joined to CompanyId.
        Dim rint As String = "2D" & CompanyId
        Dim seizingcode As String = "39D" & CompanyId
        Dim dueinterestac As String = "4D" & CompanyId
        Dim docuac As String = "14D" & CompanyId
        ' Val turns an empty or non-numeric result into 0, which takes the default orientation.
        Dim accMethod As Integer = CInt(Val(GetRecordName("select method from vaccount where id = '" & safeAcno & "'")))
        ' Clearing vchid 10, 11 and 12 entries where the account appears in any of the three name
        ' columns first means a rerun replaces the entries rather than doubling them.
        Dim sql As String = "Delete from voucher where (c_name = '@Acno' OR d_name = '@Acno' OR what = '@Acno') AND vchid IN (10,12,11)"
        Dim instr As String = ""
        sql = sql.Replace("@Acno", safeAcno)
        ExecuteQuery(sql, "")
        Dim Reccp As String = "Receipt"
        Dim Payp As String = "Payment"
        ' For method 2 the INSERT column list puts c_name before d_name and the labels swap. The
        ' same SELECT therefore debits where it would otherwise credit.
        If accMethod = 2 Then
            Reccp = "Payment"
            Payp = "Receipt"
            instr = "INSERT INTO voucher (sno,vchno,v_date,c_name ,d_name ,amount ,narration ,what ,chqno ,bank ," & vbTab & "vchtype, vchid ,edate , userid) "
        Else
            instr = "INSERT INTO voucher (sno,vchno,v_date,d_name ,c_name ,amount ,narration ,what ,chqno ,bank ," & vbTab & "vchtype, vchid ,edate , userid) "
        End If
        If accMethod = 2 Then
            ' vchtype 1 rows post interest and principal as one combined amount.
            sql = instr & "  Select vvoucher.id,vchno,vdate,acno,mode,iamt+damt,note,acno,chqno,'','" & Payp & "',11,edate,vvoucher.userid from vvoucher  @where AND iamt+damt > 0 AND vvoucher.vchtype = 1 ; "
        Else
            sql = instr & "  Select vvoucher.id,vchno,vdate,mode,acno,iamt+damt,note,acno,chqno,'','" & Reccp & "',11,edate,vvoucher.userid from vvoucher  @where AND iamt+damt > 0 AND vvoucher.vchtype = 1 ; "
        End If
        sql = sql & instr & " Select vvoucher.id,vchno,vdate,acno,mode,piamt+pdamt,note,acno,chqno,'','" & Payp & "',11,edate,vvoucher.userid from vvoucher  @where AND piamt+pdamt > 0 AND vvoucher.vchtype = 1 ; "
        ' Other rows post iamt and damt as separate vchid 10 entries, so a row with iamt 50 and
        ' damt 200 yields two entries.
        sql = sql & instr & " Select vvoucher.id,vchno,vdate,mode,acno,iamt,note,acno,chqno,'','" & Reccp & "',10,edate,vvoucher.userid from vvoucher  @where AND iamt > 0 AND ISNULL(vvoucher.vchtype,0) <> 1 ; "

        sql = sql & instr & " Select vvoucher.id,vchno,vdate,mode,acno,damt,note,acno,chqno,'','" & Reccp & "',10,edate,vvoucher.userid from vvoucher  @where AND damt > 0 AND ISNULL(vvoucher.vchtype,0) <> 1 ; "
        sql = sql & instr & " Select vvoucher.id,vchno,vdate,acno,mode,phamt,note,acno,chqno,'','" & Payp & "',12,edate,vvoucher.userid from vvoucher @where AND phamt > 0  ; "
        sql = sql & instr & " Select vvoucher.id,vchno,vdate,mode,acno,hamt,concat('Being Handloan Received ', note),acno,chqno,'','" & Reccp & "',10,edate,vvoucher.userid from vvoucher @where AND hamt > 0  ; "
        If dueinterestac.Length > 0 Then sql = sql & instr & " Select vvoucher.id,vchno,vdate,mode,'@Dueintac',dueint,'Being Over Due charges Received',acno,chqno,'','" & Reccp & "',10,edate,vvoucher.userid from vvoucher @where AND dueint > 0  ; "
        If seizingcode.Length > 0 Then sql = sql & instr & " Select vvoucher.id,vchno,vdate,mode,'@seizing',seizing,note,acno,chqno,'','" & Reccp & "',10,edate,vvoucher.userid from vvoucher @where AND seizing > 0  ; "
        If docuac.Length > 0 Then sql = sql & instr & " Select vvoucher.id,vchno,vdate,mode,'@documentno',doc,note,acno,chqno,'','" & Reccp & "',11,edate,vvoucher.userid from vvoucher @where AND doc > 0  ; "
        sql = sql & instr & " Select vvoucher.id,vchno,vdate,mode,Acno,spayment,note,acno,chqno,'','" & Reccp & "',11,edate,vvoucher.userid from vvoucher @where AND spayment > 0  ; "
        ' rhpa debits the account against the rint ledger, and loss below posts the reverse
        ' direction.
        If rint.Length > 0 Then sql = sql & instr & " Select vvoucher.id,vchno,vdate,Acno,'@Mature',rhpa,note,acno,chqno,'','Journal',10,edate,vvoucher.userid from vvoucher @where AND rhpa > 0 ; "
        If rint.Length > 0 Then sql = sql & instr & " Select vvoucher.id,vchno,vdate,'@Mature',Acno,loss,note,acno,chqno,'','Journal',10,edate,vvoucher.userid from vvoucher @where AND loss > 0 ; "

        ' @where must be expanded before @Acno is replaced, because the @where text itself
        ' contains @Acno.
        sql = sql.Replace("@where", " LEFT JOIN account ON vvoucher.acno = account.id LEFT JOIN company ON account.company = company.id where vvoucher.vdate >= company.dtfrom AND acno ='@Acno' ")
        sql = sql.Replace("@documentno", docuac.ToString)
        sql = sql.Replace("@Mature", rint.ToString)
        sql = sql.Replace("@seizing", seizingcode.ToString)
        sql = sql.Replace("@Acno", safeAcno)
        sql = sql.Replace("@Dueintac", dueinterestac)
        ' All statements go to the database in one ExecuteQuery call.
        ExecuteQuery(sql, "A/c Entries Passed")
    End Sub
End Module
End Namespace
