' Keeps the screen schema and caption XML for DAL_StockOfPrinting. It offers one helper that
' rewrites the first matching XML tag and one that adds a string column to a DataSet. Inheriting
' MarshalByRefObject lets code in another application domain call an instance by reference through
' a proxy. The As New fields build their helper objects with each instance, and strLang begins as
' Nothing.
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
Public Class DAL_StockOfPrinting
    Inherits MarshalByRefObject
    ''' <summary>
    ''' This DataSet has no initializer, so it is Nothing until assigned, unlike dsOM below.
    ''' </summary>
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
    ''' Reads and writes XMLSchema directly, with no validation.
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
    ''' Reads and writes ScrCaptnSchema directly, with no validation.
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
    ''' Replaces the content of the first TagName element, in document order, with value interpreted
    ''' as XML markup, and returns the full serialized document. For example,
    ''' ("&lt;R&gt;&lt;A&gt;1&lt;/A&gt;&lt;/R&gt;", "A", "x") gives
    ''' "&lt;R&gt;&lt;A&gt;x&lt;/A&gt;&lt;/R&gt;". If the tag is absent, Item(0) is Nothing and the
    ''' next line throws NullReferenceException.
    ''' </summary>
    Public Function SetTagValue(ByVal XMLStr As String, ByVal TagName As String, ByVal value As String) As String
        Dim TDesc As New XmlDocument
        TDesc.LoadXml(XMLStr)
        Dim Sourcenodes As XmlElement = CType(TDesc.GetElementsByTagName(TagName).Item(0), XmlElement)
        Sourcenodes.InnerXml = value
        SetTagValue = TDesc.InnerXml
    End Function

    ''' <summary>
    ''' Appends a string column ItmName to table 0 and writes ItmVal into row 0. It throws when DSet
    ''' has no table or no row, when the column already exists, or when ItmVal is Nothing. No result
    ''' is assigned, so it returns Nothing.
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
