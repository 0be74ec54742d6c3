' Sets up typed database access and offers XML and DataSet helpers for DAL_TDS_VendorMaster.
' FuncInitComp reads the connection string and database type from clsTHEMEPROCBS and replaces
' objDB with a DataAccess of that type. SetTagValue and GetTagValue rewrite or read the first
' element with a given tag in an XML string, and FnAssignToDS appends one string column to the
' first row of a DataSet. Until FuncInitComp runs, objDB is the default instance from its field
' initializer. The screen schema and caption are held through two plain properties.
Imports System.xml
Imports System.xml.XPath
Imports THEMEPROCBSFRW
Imports THEMEPROCBSFRW.FRW.TTXMLMessage
Imports THEMEPROCBSFRW.FRW
Imports THEMEPROCBSFRW.FRW.TTDeveloper
Imports TTDataAccess.FRW.TTDataAccess
Imports System.Data.SqlClient
Imports THEMEPROCBSFRW.FRW.DBUtility
Imports THEMEPROCBSFRW.FRW.CBS_Config
Imports WELNONO.DAL_THEMEPROCBS

Namespace DAL_INTACCTS
Public Class DAL_TDS_VendorMaster

    Dim objxml As New FRW.TTXMLMessage.clsXMLMessage
    Dim ObjTHEMEPROCBS As New clsTHEMEPROCBS
    '--------Declare connection and data access component-------
    Dim cnSQL As New SqlConnection
    Dim cnOLE As New OleDb.OleDbConnection
    Dim objTxn As New TTDataAccess.FRW.TTDataAccess.DAComCon

    '--------Declare unauthorised component----------
    Dim objunauth As New THEMEPROCBSFRW.FRW.TTUnAuthorized.TTUnAuthorized
    '--------Declare errorhandler component----------
    Dim objErr As New THEMEPROCBSFRW.FRW.TTErrorHandler.ErrorHandler

    '--------Declare Db utility component----------
    Dim objDB As New TTDataAccess.FRW.TTDataAccess.DataAccess
    Dim drSqlRead As SqlDataReader
    Dim droleRead As OleDb.OleDbDataReader

    '--------Declare xml string variables-------
    Private _ScrXmlSchema As String
    Private _ScrXmlCaption As String
    Dim objTHEMEPROCBSGEN As New WELNONO.THEMEPROCBSGEN.clsTHEMEPROCBSGEN
    Dim ObjTTdll As New FRW.TTDeveloper.StrManip
    Dim objtdll As New FRW.TTDeveloper.StrManip
    Dim objBr As New WELNONO.BRValidation.ClsBRValidation
    Dim objXMLMsg As New FRW.TTXMLMessage.clsXMLMessage
    Dim objTheDll As FRW.TTDeveloper.StrManip

    Private P_strType As String
    Private P_cnStr As String
    Dim StrRetValue As String 'Store procedure return value
    Dim StrRet(2) As String 'To store return value of the function
    Dim strerrmsg As String
    Dim StrLclRet(2) As String
    '-----------variable used in this class---------
    Dim UniqueId As String
    Dim IsHistory As String
    Dim strunauth(2) As String
    Dim strscreen As String
    Dim strOprn As String
    Dim strCrtdBy As String
    Dim strCrtdDt As String
    Dim strTblName As String
    Dim strxmlstring As String
    Dim strMnuId As String
    Dim strCrtdDttime As String
    Dim strlang As String
    Dim mode As String
    Dim intResult As Integer
    Dim Result As Integer
    Dim lngRows As Long
    Dim lngCols As Long
    Dim lngLoop As Long
    Dim dss As DataSet
    Dim dsby As DataSet
    Dim objdss As DataSet
    Dim ds As New DataSet
    Dim dsup As New DataSet
    Dim DSobj As DataSet
    

    '-------variables declared for collection-----------
    Dim colResult() As Collection
    Dim colDisplay As New Collection
    Dim colnEntVar() As Collection
    
    ''' <summary>
    ''' Nothing is assigned to the result, so callers receive Nothing, and the useful outcome is the
    ''' reconfigured objDB. CType turns the type string into UdtDataAccessType. A string that cannot
    ''' be converted throws InvalidCastException, and the Catch rethrows it with its stack trace
    ''' intact.
    ''' </summary>
    Public Function FuncInitComp() As Object

        Try

            P_cnStr = ObjTHEMEPROCBS.GetCnStr
            P_strType = ObjTHEMEPROCBS.GetDBType
            objDB = New DataAccess
            objDB.propDBType = CType(P_strType, TTDataAccess.FRW.TTDataAccess.DataAccess.UdtDataAccessType)
            '---------------------------------------------
        Catch Excep As Exception
            Throw
        Finally

        End Try

    End Function

    ''' <summary>
    ''' Adds a string column named ItmName to table 0 and writes ItmVal into row 0. DSet must
    ''' therefore hold at least one table with at least one row. If a column of that name already
    ''' exists, a DuplicateNameException is thrown, and a Nothing ItmVal fails on ToString. For
    ''' example, a one-row table with ("STATUS", "A") gains a STATUS column holding "A".
    ''' </summary>
    Private Function FnAssignToDS(ByRef DSet As DataSet, ByVal ItmName As String, ByVal ItmVal As String)
        Try
            DSet.Tables(0).Columns.Add(ItmName, System.Type.GetType("System.String"))
            DSet.Tables(0).Rows(0)(ItmName) = ItmVal.ToString
        Catch Excep As Exception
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

    Public Property ScrXmlCaption() As String
        Get
            Return _ScrXmlCaption
        End Get
        Set(ByVal value As String)
            _ScrXmlCaption = value
        End Set
    End Property

    ''' <summary>
    ''' Parses XMLStr and replaces the content of the first TagName element, in document order, with
    ''' value read as XML markup. It then returns the whole document serialized again. For example,
    ''' ("&lt;R&gt;&lt;A&gt;1&lt;/A&gt;&lt;/R&gt;", "A", "2") gives
    ''' "&lt;R&gt;&lt;A&gt;2&lt;/A&gt;&lt;/R&gt;". A missing tag leaves Sourcenodes Nothing and
    ''' throws NullReferenceException, and an unescaped &lt; or &amp; in value throws XmlException.
    ''' </summary>
    Public Function SetTagValue(ByVal XMLStr As String, ByVal TagName As String, ByVal value As String) As String
        Dim TDesc As New XmlDocument
        TDesc.LoadXml(XMLStr)
        Dim Sourcenodes As XmlElement = CType(TDesc.GetElementsByTagName(TagName).Item(0), XmlElement)
        Sourcenodes.InnerXml = value
        SetTagValue = TDesc.InnerXml
    End Function

    ''' <summary>
    ''' Returns the InnerXml of the first TagName element, or an empty string when no such element
    ''' exists, so an absent tag and an empty tag look the same. For example,
    ''' ("&lt;R&gt;&lt;A&gt;x&lt;/A&gt;&lt;/R&gt;", "A") gives "x" and tag "B" gives "". Escaped
    ''' text such as &amp;amp; comes back still escaped.
    ''' </summary>
    Public Function GetTagValue(ByVal Str As String, ByVal TagName As String) As String
        Dim TDesc As New XmlDocument
        TDesc.LoadXml(Str)
        Dim Sourcenodes As XmlNodeList = TDesc.GetElementsByTagName(TagName)
        If Sourcenodes.Count > 0 Then
            Return Sourcenodes.Item(0).InnerXml
        End If
        Return ""
    End Function
End Class
End Namespace
