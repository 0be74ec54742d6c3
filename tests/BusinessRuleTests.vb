''' <summary>FnCheckChildApprvl: a screen message checked against the rules of its menu id and operation.</summary>
Public Class BusinessRuleTests

    ''' <summary>
    ''' Runs once, before the first test of the class, so both rules exist for every theory case.
    ''' BR1 rejects a CusName of BLOCKED and may not be overridden. BR2 rejects NEW and may be
    ''' overridden. Both rules apply to the ADD operation.
    ''' </summary>
    Shared Sub New()
        TestDb.Exec("INSERT INTO BR_sSelRules VALUES ($1, $2, $3, $4, $5)", "BR1", "ADD", "CusName <> 'BLOCKED'", "Customer is blocked", False)
        TestDb.Exec("INSERT INTO BR_sSelRules VALUES ($1, $2, $3, $4, $5)", "BR2", "ADD", "CusName <> 'NEW'", "Customer is new", True)
    End Sub

    ''' <summary>
    ''' Builds a message in the shape clsXMLMessage reads: the menu id and user fields as entity
    ''' variables, and one CUS_tCustomer row whose CusName the rule conditions test. strCusName is
    ''' inserted without escaping, so callers pass text that is already XML-escaped.
    ''' </summary>
    Private Shared Function FnMessage(ByVal strMnuId As String, ByVal strCusName As String) As String
        Return "<MESSAGE><ENTVAR><evMnuId>" & strMnuId & "</evMnuId><evOprtnTag>ADD</evOprtnTag><evUsrBrwLang>en-US</evUsrBrwLang>" &
               "<evUsrId>U1</evUsrId><evDateTime>2026-12-15</evDateTime></ENTVAR>" &
               "<DATA><CUS_tCustomer><CusId>7</CusId><CusName>" & strCusName & "</CusName></CUS_tCustomer></DATA></MESSAGE>"
    End Function

    <Theory>
    <InlineData(GetType(DAL_Sarfaesi))>
    <InlineData(GetType(clsDAL_MarkTOMarketOfGOI))>
    Sub RulesDecideTheStatus(ByVal t As Type)
        Dim dal As Object = Activator.CreateInstance(t)
        ' dal is typed Object, so the call binds late and one lambda serves both DAL types.
        Dim check = Function(strMnuId As String, strCusName As String, strAllow As String) As String()
                        Return dal.FnCheckChildApprvl("U1", FnMessage(strMnuId, strCusName), strAllow)
                    End Function
        ' A normal name meets BR1, so the status is "0" and ERRMSG is empty. The third element is
        ' Nothing, just as Dim StrRet(2) in FnBrValidation makes three slots and fills only two.
        Assert.Equal(New String() {"0", "<ERRMSG></ERRMSG>", Nothing}, check("BR1", "A. Kumar", "False"))
        ' BR1 is not overridable, so allowing override still gives "-1".
        Assert.Equal(New String() {"-1", "<ERRMSG>Customer is blocked</ERRMSG>", Nothing}, check("BR1", "BLOCKED", "True"))
        Assert.Equal(New String() {"-1", "<ERRMSG>Customer is new</ERRMSG>", Nothing}, check("BR2", "NEW", "False"))
        ' BR2 is overridable and override is allowed, so the status stays "0", but the message is
        ' still reported.
        Assert.Equal(New String() {"0", "<ERRMSG>Customer is new</ERRMSG>", Nothing}, check("BR2", "NEW", "True"))
        ' No rule has the menu id NORULES, so even BLOCKED passes.
        Assert.Equal("0", check("NORULES", "BLOCKED", "False")(0))
        ' Escaped angle brackets in a value stay text for the validator.
        Assert.Equal("0", check("BR1", "A. Kumar &lt;Jr&gt;", "False")(0))
    End Sub

    <Theory>
    <InlineData(GetType(DAL_Sarfaesi))>
    <InlineData(GetType(clsDAL_MarkTOMarketOfGOI))>
    Sub MessageWithoutDataThrows(ByVal t As Type)
        Dim dal As Object = Activator.CreateInstance(t)
        Dim strXML As String = "<MESSAGE><ENTVAR><evMnuId>BR1</evMnuId></ENTVAR><DATA/></MESSAGE>"
        ' An empty DATA element yields no data table, and the call is expected to throw rather
        ' than return a status.
        Assert.Throws(Of IndexOutOfRangeException)(Function() dal.FnCheckChildApprvl("U1", strXML, "False"))
    End Sub

End Class
