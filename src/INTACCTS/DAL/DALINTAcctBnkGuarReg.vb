' Configures a DataAccess object from the connection settings and provides helpers that add string
' values to a dataset and that read or write the first XML element with a given tag name.
' FuncInitComp replaces the objDB created at construction with a fresh one whose database type
' comes from ObjTHEMEPROCBS. Call it first if later code needs that configured type. The tag
' helpers each parse the whole string into a new XmlDocument, so they share no state between
' calls.
Imports System.Data
Imports System.Data.SqlClient
Imports TTDataAccess.FRW.TTDataAccess
Imports THEMEPROCBSFRW.FRW.TTErrorHandler
Imports THEMEPROCBSFRW.FRW.TTXMLMessage
Imports System.Data.OleDb
Imports THEMEPROCBS.CUSTOMER.DAL.CUSTOMER
Imports THEMEPROCBSFRW.FRW.TTDeveloper
Imports WELNONO.THEMEPROCBSGEN
Imports System.Math
Imports WELNONO.BRValidation
Imports THEMEPROCBSFRW.FRW.TTUnAuthorized
Imports System.DBNull
Imports System.Exception
Imports System.Data.SqlDbType
Imports System.Xml
Imports System.Xml.XPath

Namespace INTACCTS.DAL
Public Class DALINTAcctBnkGuarReg
#Region "Class Level Variable Declartion "
#Region "Object Declarations"
    Dim ObjTHEMEPROCBS As New WELNONO.DAL_THEMEPROCBS.clsTHEMEPROCBS
    Dim cnSQL As New SqlConnection
    Dim cnOLE As New OleDbConnection
    Dim objErr As New THEMEPROCBSFRW.FRW.TTErrorHandler.ErrorHandler
    Dim objDB As New TTDataAccess.FRW.TTDataAccess.DataAccess
    Dim objTxn As New TTDataAccess.FRW.TTDataAccess.DAComCon
    Dim objxml As New THEMEPROCBSFRW.FRW.TTXMLMessage.clsXMLMessage
    Dim drSqlRead As SqlDataReader
    Dim droleRead As OleDbDataReader
    Dim ObjTTdll As New THEMEPROCBSFRW.FRW.TTDeveloper.StrManip
    Dim objStrManip As New THEMEPROCBSFRW.FRW.TTDeveloper.StrManip
    Dim objTHEMEPROCBSGEN As New WELNONO.THEMEPROCBSGEN.clsTHEMEPROCBSGEN
    Dim objBr As New WELNONO.BRValidation.ClsBRValidation
    Dim objunauth As New THEMEPROCBSFRW.FRW.TTUnAuthorized.TTUnAuthorized
    Dim objXMLMsg As New THEMEPROCBSFRW.FRW.TTXMLMessage.clsXMLMessage
#End Region

#Region "Variable Declarations"
    Dim P_strType As String
    Dim P_cnStr As String
    Dim StrRetValue As String
    Dim StrLclRet(2) As String
    Dim StrRet(2) As String
    Dim strunauth(2) As String
    Dim IsHistory As String
    Dim _ScrXmlSchema As String
    Dim _ScrXmlCaption As String
    Dim strerrmsg As String

    Dim UniqueId, strlang As String
    Dim mode As String
    Dim strscreen As String
    Dim strOprn As String
    Dim strCrtdBy As String
    Dim strCrtdDt As String
    Dim strTblName As String
    Dim strxmlstring As String
    Dim strMnuId As String
    Dim Result As Integer
    Dim intResult As Integer
    Dim lngRows As Long
    Dim lngCols As Long
    Dim lngLoop As Long
    Dim p_Result As Int32

    Dim ds As New DataSet
    Dim dss As DataSet
    Dim dsby As DataSet
    Dim objdss As DataSet
    Dim DSobj As DataSet
    Dim dsup As New DataSet


    Dim colResult() As Collection
    Dim colDisplay As New Collection
    Dim colnEntVar() As Collection
#End Region
#End Region

#Region "Public Function FuncInitComp()"
    ''' <summary>
    ''' The type string is converted with CInt, so a non-numeric value throws and is rethrown
    ''' unchanged. No return value is assigned, so callers get Nothing.
    ''' </summary>
    Public Function FuncInitComp()
        Try
            P_cnStr = ObjTHEMEPROCBS.GetCnStr
            P_strType = ObjTHEMEPROCBS.GetDBType
            objDB = New TTDataAccess.FRW.TTDataAccess.DataAccess
            objDB.propDBType = CInt(P_strType)


        Catch ex As Exception
            Throw
        Finally

        End Try
    End Function
#End Region

#Region "FnAssignToDS"
    ''' <summary>
    ''' Requires Tables(0) with at least one row. Example: "STATUS" with "A" adds a String column
    ''' STATUS and sets row 0 to "A". An existing column of that name makes Columns.Add throw, and a
    ''' Nothing value fails at ToString.
    ''' </summary>
    Private Function FnAssignToDS(ByRef DSet As DataSet, ByVal ItmName As String, ByVal ItmVal As String)
        Try
            DSet.Tables(0).Columns.Add(ItmName, Type.GetType("System.String"))
            DSet.Tables(0).Rows(0).Item(ItmName) = ItmVal.ToString()
        Catch ex As Exception
            Throw
        End Try
    End Function
#End Region

#Region " Create Screen Controls XML "
    Public Property ScrXmlCaption() As String
        Get
            Return (_ScrXmlCaption)
        End Get
        Set(ByVal Value As String)
            _ScrXmlCaption = Value
        End Set
    End Property

    Public Property ScrXmlSchema() As String
        Get
            Return (_ScrXmlSchema)
        End Get
        Set(ByVal Value As String)
            _ScrXmlSchema = Value
        End Set
    End Property
#End Region

#Region "Public Function SetTagValue(ByVal XMLStr As String, ByVal TagName As String, ByVal value As String) As String"
    Function SetTagValue(ByVal XMLStr As String, ByVal TagName As String, ByVal value As String) As String
        Dim xmldoc As New XmlDocument
        ' With no resolver, external DTDs and entities are not fetched while parsing.
        xmldoc.XmlResolver = Nothing
        xmldoc.LoadXml(XMLStr)
        ' Only the first match is changed; if no element has that name, Item(0) is Nothing and the
        ' next line throws.
        Dim tag As XmlElement = CType(xmldoc.GetElementsByTagName(TagName).Item(0), XmlElement)
        ' The value is parsed as markup, so "<A>1</A>" becomes a child element and a bare "&"
        ' makes the assignment throw.
        tag.InnerXml = value
        Return xmldoc.InnerXml
    End Function
#End Region

#Region " Public Function GetTagValue(ByVal Str As String, ByVal TagName As String) As String"
    ''' <summary>
    ''' Example: "&lt;R&gt;&lt;ID&gt;5&lt;/ID&gt;&lt;/R&gt;" with "ID" gives "5". A missing tag
    ''' gives "". Because InnerXml is returned, escaped text such as "&amp;amp;" comes back still
    ''' escaped.
    ''' </summary>
    Function GetTagValue(ByVal Str As String, ByVal TagName As String) As String
        Dim xmldoc As New XmlDocument
        xmldoc.XmlResolver = Nothing
        xmldoc.LoadXml(Str)
        Dim xmlnodelist As XmlNodeList
        xmlnodelist = xmldoc.GetElementsByTagName(TagName)
        If xmlnodelist.Count > 0 Then
            Return (xmlnodelist.Item(0).InnerXml)
        Else
            Return ("")
        End If
    End Function
#End Region
End Class
End Namespace
