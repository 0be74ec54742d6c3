' Groups data-access calls for customer, branch, seller and sequence data. Most run a stored
' procedure through DAComCon, with their arguments packed into a Collection, and turn the returned
' DataSet into XML through a StrManip helper. Results come back either as a bare XML string or as
' a three-slot array whose first element is a status, and the status codes differ from method to
' method. FnCheckChildApprvl instead parses an incoming XML message, reads user and screen values
' from its entity variables and passes the data to ClsBRValidation, while FuncGenCusIDChk drives a
' sequence creator to issue or reuse a customer ID. Every method rethrows any exception unchanged.
Imports System.data.oledb
Imports System.Data.SqlClient
Imports THEMEPROCBSFRW.FRW.TTXMLMessage
Imports THEMEPROCBSFRW.FRW.TTDeveloper
Imports THEMEPROCBSFRW.FRW.TTDataAccess
Imports WELNONO.DAL_THEMEPROCBS
Imports THEMEPROCBSFRW.FRW.TTErrorHandler
Imports THEMEPROCBSFRW.FRW.TTERRORS
Imports THEMEPROCBSFRW.FRW.TTDescription
Imports THEMEPROCBSFRW.FRW.TTSeqCreator
Imports TTDataAccess.FRW.TTDataAccess
Imports WELNONO.BRValidation

Namespace INTACCTS.DAL
Public Class DAL_Sarfaesi

#Region "Global Variable Declaration"
    Private P_strType As String

    Private P_cnStr As String
    Private objXMLMsg As New clsXMLMessage
    Private objTheDll As New StrManip
    Private ObjTHEMEPROCBS As New DAL_THEMEPROCBS.clsTHEMEPROCBS
    Private cnSQL As New SqlConnection
    Private cnOLE As New OleDbConnection
    Private objErr As New ErrorHandler
    Private drSqlRead As SqlClient.SqlDataReader
    Private droleRead As OleDb.OleDbDataReader
    Private objTxn As New DAComCon
    Private DSobj As DataSet
    Private colResult() As Collection
    Private _ScrXmlSchema As String
    Dim ObjTTdll As New StrManip
    Dim StrRetValue As String
    Dim colnEntVar() As Microsoft.VisualBasic.Collection
    Dim Result As Integer
    Dim strerrmsg As String
    Dim objxml As New clsXMLMessage
    Dim StrLclRet(2) As String
    Dim StrLclRtn(2) As String
    Private intResult As Integer
    Private dsup As New DataSet
    Dim strxml As String
    Dim strscreen As String
    Dim strCrtdBy As String
    Dim strTblName As String
    Dim strxmlstring As String
    Dim objTHEMEPROCBSGEN As New WELNONO.THEMEPROCBSGEN.clsTHEMEPROCBSGEN
    Dim dss As DataSet
    Dim dsby As DataSet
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
    ''' Calls the procedure with no parameter collection and returns its DataSet directly as XML,
    ''' with no status flag.
    ''' </summary>
    Public Function Fn_CUS_sConstIndividual(ByVal uniqueid As String) As String
        Try

            DSobj = objTxn.FuncSPRtnDS(uniqueid, ("CUS_sConstIndividual"))
            Return ObjTTdll.FnDSToXML(DSobj)

        Catch ex As Exception
            Throw
        Finally
        End Try

    End Function
    ''' <summary>
    ''' The status here is the reverse of Fn_sSelBrName: "0" means rows were found and the XML is in
    ''' element 1, and "-1" means none were found.
    ''' </summary>
    Public Function FuncCUS_sSelCheckSum(ByVal uniqueid As String, ByVal StrCheckSum As String, ByVal cusid As String) As String()
        Try
            Dim StrRetSum(2) As String


            colParam = New Collection
            colParam.Add(StrCheckSum) '@CheckSum
            colParam.Add(cusid)

            DSobj = objTxn.FuncSPRtnDS(uniqueid, "CUS_sSelCheckSum", colParam)
            If DSobj.Tables.Count > 0 Then
                If DSobj.Tables(0).Rows.Count > 0 Then
                    StrRetSum(0) = "0"
                    StrRetSum(1) = objTTDll.FnDSToXML(DSobj)
                Else
                    StrRetSum(0) = "-1"
                End If
            Else
                StrRetSum(0) = "-1"
            End If

            Return StrRetSum
        Catch ex As Exception

            Throw

        End Try

    End Function
    ''' <summary>
    ''' Fills colnEntVar and ds from strXML and collects the menu id, operation tag, browser
    ''' language, user id and date-time from the entity variables. It then returns whatever array
    ''' FnBrValidation produces for those values, passed in that argument order.
    ''' </summary>
    Public Function FnCheckChildApprvl(ByVal struniqueid As String, ByVal strXML As String, ByVal AllowOverride As String, Optional ByVal ScrXmlCaption As String = "") As String()
        Dim objxml As New clsXMLMessage
        Dim strerrmsg As String
        Try
            objxml.FuncGetXMLString(strXML, colnEntVar, ds, strerrmsg)

            ' The parsed message must contain at least one table, or Tables(0) throws; the table's
            ' name is kept in the strTblName field.
            strTblName = ds.Tables(0).TableName

            strscreen = objTHEMEPROCBSGEN.FnRtnEntColValue(colnEntVar, "evMnuId")
            mode = objTHEMEPROCBSGEN.FnRtnEntColValue(colnEntVar, "evOprtnTag")
            strlang = objTHEMEPROCBSGEN.FnRtnEntColValue(colnEntVar, "evUsrBrwLang")
            strCrtdBy = objTHEMEPROCBSGEN.FnRtnEntColValue(colnEntVar, "evUsrId")
            strCrtdDtTime = objTHEMEPROCBSGEN.FnRtnEntColValue(colnEntVar, "evDateTime")
            ' The validator receives ds serialised back to XML, not the original strXML string.
            strxmlstring = ObjTTdll.FnDSToXML(ds)

            'Modified on 21/01/2012
            Return objBr.FnBrValidation(strscreen, strxmlstring, mode, struniqueid, strlang, AllowOverride, ScrXmlCaption, strCrtdDtTime, strCrtdBy)
        Catch ex As Exception

            Throw

        End Try

    End Function
    'property added
    Public Property ScrXmlSchema() As String
        Get
            Return _ScrXmlSchema
        End Get
        Set(ByVal value As String)
            _ScrXmlSchema = value
        End Set
    End Property
    ''' <summary>
    ''' The local StrLclRet hides the field of the same name, so each call starts with a fresh
    ''' array. "-1" with XML means the branch was found, and both an empty table set and an empty
    ''' table give "0".
    ''' </summary>
    Public Function Fn_sSelBrName(ByVal struniqueid As String, ByVal strBrID As String) As String()
        Dim StrLclRet(2) As String
        Try
            colParam = New Collection
            colParam.Add(strBrID)                       '6 BRID
            DSobj = objTxn.FuncSPRtnDS(struniqueid, "SAM_sCOMBranchName", colParam)

            If DSobj.Tables.Count <> 0 Then
                If DSobj.Tables(0).Rows.Count <> 0 Then
                    StrLclRet(0) = "-1"
                    StrLclRet(1) = ObjTTdll.FnDSToXML(DSobj)
                    Return StrLclRet
                Else
                    StrLclRet(0) = ("0")

                    Return StrLclRet
                End If

            End If
            StrLclRet(0) = ("0")
            Return StrLclRet
        Catch ex As Exception

            Throw
        End Try
    End Function
    Public Function FuncGenCusIDChk(ByVal struniqueid As String, ByVal CusID As String, ByVal strPurpose As String) As String()
        Dim StrLclRet(2) As String
        Try
            With objseq
                Dim strcurvalue As String
                strcurvalue = .GetCurrentValue(struniqueid, strPurpose)
                ' An empty current value is taken to mean that the sequence for strPurpose has not
                ' been set up yet, so it is initialised before GetNextValue is called.
                If strcurvalue = "" Then
                    .InitializeSeqProperties(struniqueid, strPurpose, _
                     1, 1, 100000)
                End If
                Dim strnxtvalue As String
                ' Example: if the current value is "57" and GetNextValue returns "58", a CusID of
                ' "57" puts "57" back, while any other CusID stores "58".
                strnxtvalue = .GetNextValue(struniqueid, strPurpose)
                ' If the caller already holds the current value, the sequence is set back to it so
                ' no new number is used.
                If CusID = strcurvalue Then
                    .SetNextValue(struniqueid, strcurvalue, strPurpose)
                Else
                    .SetNextValue(struniqueid, strnxtvalue, strPurpose)
                End If
                ' The ID is read back after SetNextValue, so the stored value is returned in
                ' element 1, with "-1" in element 0.
                StrLclRet(0) = "-1"
                StrLclRet(1) = .GetCurrentValue(struniqueid, strPurpose)
                Return StrLclRet
            End With
        Catch ex As Exception
            Throw
        End Try
    End Function
    ''' <summary>
    ''' Looks up seller data for a branch and returns it as XML, with fixed DataSet and table names
    ''' whenever a table comes back.
    ''' </summary>
    Public Function FuncCUS_sUpdmst(ByVal strUnqID As String, ByVal strBrId As String, ByVal strSellerCode As String) As String
        Try
            colParam = New Collection
            colParam.Add(strBrId)
            colParam.Add(strSellerCode)

            DSobj = objTxn.FuncSPRtnDS(strUnqID, "FAM_sSELMasterCreation", colParam)

            If DSobj.Tables.Count <> 0 Then
                ' Renaming happens only when a table exists; a DataSet with no tables is
                ' serialised under whatever names it already has.
                DSobj.DataSetName = "DETAIL"
                DSobj.Tables(0).TableName = "FAM_tMasterCreation"
            End If
            Return ObjTTdll.FnDSToXML(DSobj)

        Catch ex As Exception
            Throw
        End Try
    End Function
    ''' <summary>
    ''' Adds ItmName as a string column to the first table and writes ItmVal into that table's first
    ''' row. The table must have at least one row, and a name that is already among its columns
    ''' makes Columns.Add throw.
    ''' </summary>
    Private Function FnAssignToDS(ByRef DSet As DataSet, ByVal ItmName As String, ByVal ItmVal As String)
        Try
            DSet.Tables(0).Columns.Add(ItmName, Type.GetType("System.String"))
            DSet.Tables(0).Rows(0).Item(ItmName) = ItmVal.ToString
        Catch ex As Exception
            Throw
        End Try

    End Function
End Class
End Namespace
