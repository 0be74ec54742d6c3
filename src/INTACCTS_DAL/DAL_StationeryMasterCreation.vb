' Holds the screen schema and caption XML for DAL_StationeryMasterCreation. It also provides
' helpers that rewrite one XML tag or add one string column to a DataSet. Because the class
' inherits MarshalByRefObject, callers in another application domain can use an instance by
' reference through a proxy. Fields declared As New create their framework helpers with each
' instance, while strLang starts as Nothing.
Imports System.Xml
Imports System.xml.XPath
Imports TTDataAccess.FRW.TTDataAccess
Imports THEMEPROCBSFRW
Imports THEMEPROCBSFRW.FRW
Imports THEMEPROCBSFRW.FRW.TTDeveloper
Imports THEMEPROCBSFRW.FRW.TTErrorHandler
Imports THEMEPROCBSFRW.FRW.DBUtility
Imports THEMEPROCBSFRW.FRW.DataDictionaryManager
Namespace INTACCTS_DAL
Public Class DAL_StationeryMasterCreation

    Inherits MarshalByRefObject

    Private DSObj As DataSet
    Private dsOM As New DataSet
    Private strLang As String
    Private p_Result As Integer
    Private intResult As Integer
    Private colParam As Collection
    Private colParamName As Collection
    Private ColnEntVar() As Collection
    Private strTName As String
    Private StrErrMsg As String
    Private XMLSchema As String
    Private ScrCaptnSchema As String
    Private StrRet(2) As String
    Private StrLclRet(2) As String
    '----------------Temperorly Storing-------------
    Dim strUnqID As String
    Dim strUsrID As String
    Dim strMnuID As String
    Dim strScrID As String
    Dim strLogDt As String
    Dim strOPRTN As String
    Dim P_CnStr As String
    Dim P_strType As String
    Dim strLogDtTime As String

    '*****************Add CLS DECLARATION****************
    Private objBSyGen As New WELNONO.THEMEPROCBSGEN.clsTHEMEPROCBSGEN
    Private objdb As New TTDataAccess.FRW.TTDataAccess.DataAccess
    Private objTxn As New TTDataAccess.FRW.TTDataAccess.DAComCon

    Private objTTDepr As New FRW.TTDeveloper.StrManip
    Private objXMLMsg As New FRW.TTXMLMessage.clsXMLMessage

    Private objBConfg As New FRW.CBS_Config.CBS_Config
    Private objUnAuth As New FRW.TTUnAuthorized.TTUnAuthorized
    Private objbr As New WELNONO.BRValidation.ClsBRValidation

    ''' <summary>
    ''' Stores and returns the value through XMLSchema with no checks.
    ''' </summary>
    Public Property ScrXmlSchema() As String
        Get
            Return XMLSchema
        End Get
        Set(ByVal value As String)
            XMLSchema = value
        End Set
    End Property

    ''' <summary>
    ''' Stores and returns the value through ScrCaptnSchema with no checks.
    ''' </summary>
    Public Property ScrXmlCaption() As String
        Get
            Return ScrCaptnSchema
        End Get
        Set(ByVal value As String)
            ScrCaptnSchema = value
        End Set
    End Property

    ''' <summary>
    ''' Loads XMLStr, replaces the content of the first TagName element with value read as XML
    ''' markup, and returns the document serialized again. For example,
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
    ''' Adds a string column ItmName to table 0 and sets it in row 0, so DSet needs at least one
    ''' table with one row. Adding an existing column name throws DuplicateNameException, and the
    ''' Catch rethrows it. The function returns Nothing.
    ''' </summary>
    Private Function FnAssignToDS(ByRef DSet As DataSet, ByVal ItmName As String, ByVal ItmVal As String)
        Try
            DSet.Tables(0).Columns.Add(ItmName, System.Type.GetType("System.String"))
            DSet.Tables(0).Rows(0)(ItmName) = ItmVal.ToString
        Catch Excep As Exception
            Throw
        End Try
    End Function

End Class
End Namespace
