''' <summary>
''' The customer calls that DAL_Sarfaesi and clsDAL_MarkTOMarketOfGOI both offer, run through each.
''' Each class gets its own keys, so the two runs do not meet.
''' </summary>
Public Class CustomerTests

    <Theory>
    <InlineData(GetType(DAL_Sarfaesi))>
    <InlineData(GetType(clsDAL_MarkTOMarketOfGOI))>
    Sub ConstitutionList(ByVal t As Type)
        ' Keying rows by t.Name keeps the two theory cases apart in the shared database, which
        ' keeps each case's rows.
        TestDb.Exec("INSERT INTO CUS_sConstIndividual VALUES ($1, $2)", t.Name, "Individual")
        Dim dal As Object = Activator.CreateInstance(t)
        ' The returned XML names the column in lower case, as constid.
        Assert.Contains("<constid>" & t.Name & "</constid>", dal.Fn_CUS_sConstIndividual("U1"))
    End Sub

    <Theory>
    <InlineData(GetType(DAL_Sarfaesi))>
    <InlineData(GetType(clsDAL_MarkTOMarketOfGOI))>
    Sub CheckSumLookup(ByVal t As Type)
        TestDb.Exec("INSERT INTO CUS_sSelCheckSum VALUES ($1, $2, $3)", t.Name, "CS1", "A. Kumar")
        Dim dal As Object = Activator.CreateInstance(t)
        ' The arguments are the user, then the checksum key CS1, then this class's own key.
        Dim strRet() As String = dal.FuncCUS_sSelCheckSum("U1", "CS1", t.Name)
        ' A hit gives "0" here, the reverse of the branch-name lookup below, where a hit gives
        ' "-1".
        Assert.Equal("0", strRet(0))
        Assert.Contains("A. Kumar", strRet(1))
        Assert.Equal("-1", CStr(dal.FuncCUS_sSelCheckSum("U1", "CS2", t.Name)(0)))
    End Sub

    <Theory>
    <InlineData(GetType(DAL_Sarfaesi))>
    <InlineData(GetType(clsDAL_MarkTOMarketOfGOI))>
    Sub BranchName(ByVal t As Type)
        TestDb.Exec("INSERT INTO SAM_sCOMBranchName VALUES ($1, $2)", t.Name, "Chennai")
        Dim dal As Object = Activator.CreateInstance(t)
        Dim strRet() As String = dal.Fn_sSelBrName("U1", t.Name)
        Assert.Equal("-1", strRet(0))
        Assert.Contains("Chennai", strRet(1))
        ' No branch row has the key NONE, so the lookup gives "0".
        Assert.Equal("0", CStr(dal.Fn_sSelBrName("U1", "NONE")(0)))
    End Sub

    <Theory>
    <InlineData(GetType(DAL_Sarfaesi))>
    <InlineData(GetType(clsDAL_MarkTOMarketOfGOI))>
    Sub SellerMaster(ByVal t As Type)
        TestDb.Exec("INSERT INTO FAM_sSELMasterCreation VALUES ($1, $2, $3)", t.Name, "S1", "Traders")
        Dim dal As Object = Activator.CreateInstance(t)
        Dim doc As New Xml.XmlDocument
        ' The result is XML with root DETAIL and one FAM_tMasterCreation element, whose sellername
        ' child holds the seller's name.
        doc.LoadXml(dal.FuncCUS_sUpdmst("U1", t.Name, "S1"))
        Assert.Equal("Traders", doc.SelectSingleNode("/DETAIL/FAM_tMasterCreation/sellername").InnerText)
    End Sub

    <Theory>
    <InlineData(GetType(DAL_Sarfaesi))>
    <InlineData(GetType(clsDAL_MarkTOMarketOfGOI))>
    Sub CustomerIdGeneration(ByVal t As Type)
        Dim dal As Object = Activator.CreateInstance(t)
        ' Each class gets its own purpose, so the two runs count separately. The "-A" suffix gives
        ' a second sequence that is independent of the first.
        Dim strPurpose As String = "CUSID-" & t.Name
        ' A new purpose has no current value, so the next value is the start value, "1".
        Assert.Equal(New String() {"-1", "1", Nothing}, dal.FuncGenCusIDChk("U1", "X", strPurpose & "-A"))
        Dim strFirst() As String = dal.FuncGenCusIDChk("U1", "X", strPurpose)
        ' The second call on the same purpose gives the current value 1 plus the increment 1,
        ' which is 2.
        Assert.Equal("2", CStr(dal.FuncGenCusIDChk("U1", "X", strPurpose)(1)))
        ' Each call returns its own array.
        Assert.Equal("1", strFirst(1))
        ' A CusID equal to the current value uses no new number.
        Assert.Equal(New String() {"-1", "2", Nothing}, dal.FuncGenCusIDChk("U1", "2", strPurpose))
        ' The call with CusID "2" used no number, so this call moves on from 2 to 3.
        Assert.Equal("3", CStr(dal.FuncGenCusIDChk("U1", "X", strPurpose)(1)))
        ' The "-A" sequence was used once, so it moves only to 2, whatever happened on the other
        ' purpose.
        Assert.Equal("2", CStr(dal.FuncGenCusIDChk("U1", "X", strPurpose & "-A")(1)))
    End Sub

End Class
