''' <summary>The fetches by serial number: "-1" with the row's XML when found, "0" when not.</summary>
Public Class FetchTests

    ''' <summary>
    ''' Inserts serial 17 with a name and an amount into the fetch's own table, so every fetch can
    ''' reuse 17. Serial 17 must give "-1" and XML holding the row. Serial 99 has no row, so it must
    ''' give "0" and a null second element.
    ''' </summary>
    Private Sub AssertFetch(ByVal strTable As String, ByVal fetch As Func(Of String, String()))
        TestDb.Exec("INSERT INTO " & strTable & " VALUES ($1, $2, $3)", "17", "A. Kumar", 2500)
        Dim strRet() As String = fetch("17")
        Assert.Equal("-1", strRet(0))
        Assert.Contains("A. Kumar", strRet(1))
        strRet = fetch("99")
        Assert.Equal("0", strRet(0))
        Assert.Null(strRet(1))
    End Sub

    <Fact> Sub EducationAid()
        AssertFetch("Ho_sFtchEduAid", Function(s) New DAL_EducationAid().FnFtchEduAid("U1", s))
    End Sub

    <Fact> Sub EducationLoan()
        AssertFetch("Ho_sFtchEduLon", Function(s) New DAL_Educationlon().FnFtchEduAid("U1", s))
    End Sub

    <Fact> Sub FundPosition()
        AssertFetch("Ho_sFtchFndpsn", Function(s) New DAL_FundPosition().FnFtchEduAid("U1", s))
    End Sub

    <Fact> Sub MedicalAid()
        AssertFetch("HO_sFtchMedAid", Function(s) New DAL_MedicalAid().FnFtchMedAid("U1", s))
    End Sub

    <Fact> Sub Solatium()
        AssertFetch("HO_sFtchSolatium", Function(s) New DAL_Solatium().FnFtchSolatium("U1", s))
    End Sub

    <Fact> Sub TopScorers()
        AssertFetch("HO_sFtchTopScr", Function(s) New DAL_Topscores().FnFtchTopScr("U1", s))
    End Sub

    <Fact> Sub Uniforms()
        AssertFetch("HO_sFtchUniform", Function(s) New DAL_Uniforms().FnFtchUniform("U1", s))
    End Sub

    <Fact> Sub GrievanceRegister()
        ' The grievance fetch also takes an XML argument, here an empty Grireg element.
        AssertFetch("CRT_sViewSGrireg", Function(s) New DAL_GriReg().FuncCRT_sModViewGrireg("U1", s, "<Grireg/>"))
    End Sub

End Class
