Imports System.Reflection

''' <summary>Data-access set-up, the XML tag helpers and the creation of every DAL class.</summary>
Public Class SetupTests

    <Theory>
    <InlineData(GetType(DALINTAcctBnkGuarReg))>
    <InlineData(GetType(DAL_TDS_VendorMaster))>
    Sub InitCompTakesANumericDBType(ByVal t As Type)
        Dim dal As Object = Activator.CreateInstance(t)
        Try
            ' FuncInitComp takes the database type from this variable as a number, and 1 is the
            ' value of UdtDataAccessType.PostgreSQL.
            Environment.SetEnvironmentVariable("WELNONO_DBTYPE", "1")
            dal.FuncInitComp()
            ' objDB is a private instance field, so it is read through reflection.
            Dim objDB As Object = t.GetField("objDB", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dal)
            Assert.Equal(TTDataAccess.FRW.TTDataAccess.DataAccess.UdtDataAccessType.PostgreSQL, objDB.propDBType)
            Environment.SetEnvironmentVariable("WELNONO_DBTYPE", "PostgreSQL")
            ' The value is converted to a number, not parsed as an enum member name, so the name
            ' PostgreSQL throws.
            Assert.Throws(Of InvalidCastException)(Function() dal.FuncInitComp())
        Finally
            ' Clears the variable so that no other test sees this setting.
            Environment.SetEnvironmentVariable("WELNONO_DBTYPE", Nothing)
        End Try
    End Sub

    <Theory>
    <InlineData(GetType(DALINTAcctBnkGuarReg))>
    <InlineData(GetType(DAL_TDS_VendorMaster))>
    <InlineData(GetType(DAL_StationeryMasterCreation))>
    <InlineData(GetType(DAL_StockOfPrinting))>
    Sub SetTagValueReplacesTheFirstTag(ByVal t As Type)
        Dim dal As Object = Activator.CreateInstance(t)
        ' Only the first A changes. The replacement keeps its markup as child elements and is not
        ' escaped.
        Assert.Equal("<R><A><B>9</B></A><A>2</A></R>", CStr(dal.SetTagValue("<R><A>1</A><A>2</A></R>", "A", "<B>9</B>")))
        ' A tag that does not occur throws instead of leaving the XML as it was.
        Assert.Throws(Of NullReferenceException)(Function() dal.SetTagValue("<R><A>1</A></R>", "C", "9"))
    End Sub

    <Theory>
    <InlineData(GetType(DALINTAcctBnkGuarReg))>
    <InlineData(GetType(DAL_TDS_VendorMaster))>
    Sub GetTagValueReadsTheFirstTag(ByVal t As Type)
        Dim dal As Object = Activator.CreateInstance(t)
        ' The first A's content comes back with its markup. A missing tag gives "" rather than an
        ' exception.
        Dim strFound As String = dal.GetTagValue("<R><A><B>1</B></A><A>2</A></R>", "A")
        Dim strMissing As String = dal.GetTagValue("<R><A>1</A></R>", "C")
        Assert.Equal("<B>1</B>", strFound)
        Assert.Equal("", strMissing)
    End Sub

    <Fact>
    Sub EveryDALClassHoldsTheScreenSchemaAndCaption()
        ' Every exported type is created through a parameterless constructor, so a type without
        ' one fails this test. Each type that has the ScrXmlSchema or ScrXmlCaption property must
        ' return the value it was just given.
        For Each t As Type In GetType(DAL_MedicalAid).Assembly.GetExportedTypes()
            Dim dal As Object = Activator.CreateInstance(t)
            For Each strName As String In {"ScrXmlSchema", "ScrXmlCaption"}
                If t.GetProperty(strName) IsNot Nothing Then
                    CallByName(dal, strName, CallType.Let, "<" & strName & "/>")
                    Assert.Equal("<" & strName & "/>", CStr(CallByName(dal, strName, CallType.Get)))
                End If
            Next
        Next
    End Sub

End Class
