' Runs named database routines through objTxn.FuncSPRtnDS, passing the unique ID, the routine name
' and an ordered parameter collection, and serialises the returned DataSet to XML with FnDSToXML.
' Some methods wrap that XML in a three-slot array whose index 0 is a status flag, and the flag
' meaning differs between methods. One method parses an incoming XML message into a DataSet plus
' entry-variable collections and passes the re-serialised data to business-rule validation.
' Another reads, initialises and advances a per-purpose sequence. Every method rethrows with a
' bare Throw, so callers receive the original exception and stack trace.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Data
Imports THEMEPROCBSFRW.FRW.TTXMLMessage
Imports THEMEPROCBSFRW.FRW.TTDeveloper
Imports WELNONO.DAL_THEMEPROCBS.clsTHEMEPROCBS
Imports THEMEPROCBSFRW.FRW.TTErrorHandler
Imports TTDataAccess.FRW.TTDataAccess
Imports WELNONO.THEMEPROCBSGEN
Imports WELNONO.BRValidation
Imports THEMEPROCBSFRW.FRW.TTSeqCreator

Namespace DAL_INTACCTS
''' <summary>
''' Working data such as DSobj, colParam and the parsed message lives in fields, so calls on one
''' instance overwrite each other's state. Use an instance from one thread at a time.
''' </summary>
Public Class clsDAL_MarkTOMarketOfGOI

    Dim P_strType As String
    Dim P_cnStr As String

#Region "Intially declare the varibles"

    Dim objXMLMsg As New clsXMLMessage
    Dim objTheDll As New StrManip
    Dim ObjTHEMEPROCBS As New DAL_THEMEPROCBS.clsTHEMEPROCBS
    Dim cnSQL As New SqlConnection
    Dim cnOLE As New OleDbConnection
    Dim objErr As New ErrorHandler
    Dim drSqlRead As SqlDataReader
    Dim droleRead As OleDbDataReader
    Dim objTxn As New DAComCon
    Dim DSobj As DataSet
    Dim colResult() As Collection
    Dim _ScrXmlSchema As String
    Dim ObjTTdll As New StrManip
    Dim StrRetValue As String
    Dim colnEntVar() As Collection
    Dim Result As Integer
    Dim strerrmsg As String
    Dim objxml As New clsXMLMessage
    ''' <summary>
    ''' Methods that declare a local StrLclRet or StrRtn hide this field inside their bodies.
    ''' </summary>
    Dim StrLclRet(2) As String
    Dim StrLclRtn(2) As String
    Dim intResult As Integer

    Dim dsup As New DataSet
    Dim strxml, strscreen As String
    Dim strCrtdBy, strTblName As String
    Dim strxmlstring As String
    Dim objTHEMEPROCBSGEN As New WELNONO.THEMEPROCBSGEN.clsTHEMEPROCBSGEN
    Dim dss, dsby As DataSet
    Dim objdss As DataSet
    Dim colParam As Collection
    Dim colparamname As Collection
    Dim ds As New DataSet
    Dim objseq As New DAComCon_SeqCreator
    Dim strlang As String
    Dim StrRet(2) As String
    Dim mode As String
    Dim objBr As New ClsBRValidation
    Dim strCrtdDtTime As String
    Dim _ScrXmlCaption As String
#End Region

    ''' <summary>
    ''' Passes no parameter collection and returns the whole DataSet as XML with no found or empty
    ''' status.
    ''' </summary>
    Public Function Fn_CUS_sConstIndividual(ByVal uniqueid As String) As String
        Try
            DSobj = objTxn.FuncSPRtnDS(uniqueid, "CUS_sConstIndividual")
            Return ObjTTdll.FnDSToXML(DSobj)
        Catch ex As Exception
            Throw
        Finally
        End Try
    End Function

    ''' <summary>
    ''' Parameters go in as the checksum, then the customer ID. Index 0 is "0" with the XML at index
    ''' 1 when the first table has any row. It is "-1" when there are no tables or no rows, and
    ''' index 1 then stays Nothing. Example: one matching row gives {"0", xml, Nothing}.
    ''' </summary>
    Public Function FuncCUS_sSelCheckSum(ByVal uniqueid As String, ByVal StrCheckSum As String, ByVal cusid As String) As String()
        Try
            Dim StrRtn(2) As String
            colParam = New Collection
            colParam.Add(StrCheckSum)
            colParam.Add(cusid)
            DSobj = objTxn.FuncSPRtnDS(uniqueid, "CUS_sSelCheckSum", colParam)
            If DSobj.Tables.Count > 0 Then
                If DSobj.Tables(0).Rows.Count > 0 Then
                    StrRtn(0) = "0"
                    StrRtn(1) = ObjTTdll.FnDSToXML(DSobj)
                Else
                    StrRtn(0) = "-1"
                End If
            Else
                StrRtn(0) = "-1"
            End If
            Return StrRtn
        Catch ex As Exception
            Throw
        End Try
    End Function

    ''' <summary>
    ''' AllowOverride goes through CBool, so it must be text such as "True", "False" or a number, or
    ''' the conversion throws.
    ''' </summary>
    Public Function FnCheckChildApprvl(ByVal struniqueid As String, ByVal strXML As String, ByVal AllowOverride As String, Optional ByVal ScrXmlCaption As String = "") As String()
        Try
            ' The lines below read ds.Tables(0) and colnEntVar after this call, so the message
            ' must produce at least one table.
            objxml.FuncGetXMLString(strXML, colnEntVar, ds, strerrmsg)
            strTblName = ds.Tables(0).TableName
            strscreen = objTHEMEPROCBSGEN.FnRtnEntColValue(colnEntVar, "evMnuId")
            mode = objTHEMEPROCBSGEN.FnRtnEntColValue(colnEntVar, "evOprtnTag")
            strlang = objTHEMEPROCBSGEN.FnRtnEntColValue(colnEntVar, "evUsrBrwLang")
            strCrtdBy = objTHEMEPROCBSGEN.FnRtnEntColValue(colnEntVar, "evUsrId")
            strCrtdDtTime = objTHEMEPROCBSGEN.FnRtnEntColValue(colnEntVar, "evDateTime")
            ' Re-serialises the parsed DataSet, so the validator receives XML built from ds, not
            ' the raw strXML.
            strxmlstring = ObjTTdll.FnDSToXML(ds)
            ' Passes the menu ID as the screen, then the XML, the operation tag, the unique ID,
            ' the language, the override flag, the caption, the date-time and the user, with two
            ' empty strings last. The validator's array is returned as is.
            Return objBr.FnBrValidation(strscreen, strxmlstring, mode, struniqueid, strlang, CBool(AllowOverride), ScrXmlCaption, strCrtdDtTime, strCrtdBy, "", "")
        Catch ex As Exception
            Throw
        End Try
    End Function

    Public Property ScrXmlSchema() As String
        Get
            Return _ScrXmlSchema
        End Get
        Set(ByVal value As String)
            _ScrXmlSchema = value
        End Set
    End Property

    ''' <summary>
    ''' "-1" means branch rows were found and index 1 holds the XML; "0" means nothing was found.
    ''' </summary>
    Public Function Fn_sSelBrName(ByVal struniqueid As String, ByVal strBrID As String) As String()
        Dim StrLclRet(2) As String
        Try
            colParam = New Collection
            colParam.Add(strBrID)
            DSobj = objTxn.FuncSPRtnDS(struniqueid, "SAM_sCOMBranchName", colParam)
            ' A result with no tables and one whose first table has no rows both give "0", and
            ' index 1 then stays Nothing.
            If DSobj.Tables.Count <> 0 Then
                If DSobj.Tables(0).Rows.Count <> 0 Then
                    StrLclRet(0) = "-1"
                    StrLclRet(1) = ObjTTdll.FnDSToXML(DSobj)
                    Return StrLclRet
                Else
                    StrLclRet(0) = "0"
                    Return StrLclRet
                End If
            Else
                StrLclRet(0) = "0"
                Return StrLclRet
            End If
        Catch ex As Exception
            Throw
        End Try
    End Function

    Public Function FuncGenCusIDChk(ByVal struniqueid As String, ByVal CusID As String, ByVal strPurpose As String) As String()
        Dim strCurVal, strNxtVal As String
        Dim StrLclRet(2) As String
        Try
            With objseq
                ' An empty current value leads to setting the sequence up with the arguments 1, 1
                ' and 100000. strCurVal still holds the empty value read before that set-up, so a
                ' CusID of "" then compares equal to it and the current value is stored.
                strCurVal = .GetCurrentValue(struniqueid, strPurpose)
                If strCurVal = "" Then
                    .InitializeSeqProperties(struniqueid, strPurpose, 1, 1, 100000)
                End If
                ' Fetched before the comparison so the else branch can store it. On the matching
                ' branch it is not used.
                strNxtVal = .GetNextValue(struniqueid, strPurpose)
                ' When CusID differs from the current value, the next value fetched above is
                ' stored, else the current one is kept. Index 1 returns the value read back
                ' afterwards, and index 0 is "-1".
                If CusID = strCurVal Then
                    .SetNextValue(struniqueid, strCurVal, strPurpose)
                Else
                    .SetNextValue(struniqueid, strNxtVal, strPurpose)
                End If
                StrLclRet(0) = "-1"
                StrLclRet(1) = .GetCurrentValue(struniqueid, strPurpose)
                Return StrLclRet
            End With
        Catch ex As Exception
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Parameters go in as the branch ID, then the seller code. When tables come back, the DataSet
    ''' and its first table are renamed DETAIL and FAM_tMasterCreation before serialising. With no
    ''' tables, the DataSet is serialised under whatever name it came back with.
    ''' </summary>
    Public Function FuncCUS_sUpdmst(ByVal strUnqID As String, ByVal strBrId As String, ByVal strSellerCode As String) As String
        Try
            colParam = New Collection
            colParam.Add(strBrId)
            colParam.Add(strSellerCode)
            DSobj = objTxn.FuncSPRtnDS(strUnqID, "FAM_sSELMasterCreation", colParam)
            If DSobj.Tables.Count <> 0 Then
                DSobj.DataSetName = "DETAIL"
                DSobj.Tables(0).TableName = "FAM_tMasterCreation"
            End If
            Return ObjTTdll.FnDSToXML(DSobj)
        Catch ex As Exception
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Adds ItmName as a string column to the first table and writes ItmVal into the first row.
    ''' DSet therefore needs at least one table with one row and no existing column of that name. A
    ''' Nothing ItmVal throws at ToString. With no Return statement, a caller receives Nothing.
    ''' </summary>
    Private Function FnAssignToDS(ByRef DSet As DataSet, ByVal ItmName As String, ByVal ItmVal As String) As Object
        Try
            DSet.Tables(0).Columns.Add(ItmName, Type.GetType("System.String"))
            DSet.Tables(0).Rows(0)(ItmName) = ItmVal.ToString
        Catch ex As Exception
            Throw
        End Try
    End Function

End Class
End Namespace
