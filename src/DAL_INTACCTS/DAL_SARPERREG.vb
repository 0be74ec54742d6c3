' Declares two data-access classes, DAL_SARPERREG and DAL_SellingEntry, which hold fields only and
' have no methods. The fields cover a working DataSet, parameter and entity-variable collections,
' three-slot return arrays, strings for log and screen identifiers, and helper objects for data
' access, XML messages, configuration, unauthorised-process handling and business-rule validation.
' Every helper field uses an As New initialiser, so each instance of either class builds its own
' set when it is constructed.
Imports System.Data.OleDb
Imports WELNONO.DAL_THEMEPROCBS
Imports TTDataAccess.FRW.TTDataAccess
Imports TTDataAccess.FRW.TTERRORS
Imports THEMEPROCBSFRW.FRW.TTXMLMessage
Imports THEMEPROCBSFRW.FRW.TTDeveloper
Imports THEMEPROCBSFRW.FRW.CBS_Config
Imports THEMEPROCBSFRW.FRW.TTSeqCreator
Imports THEMEPROCBSFRW.FRW.TTUnAuthorized
Imports WELNONO.BRValidation

Namespace DAL_INTACCTS
Public Class DAL_SARPERREG
#Region "Declaration"

    ''' <summary>
    ''' Has no initialiser, so it is Nothing until something assigns a DataSet; dsOM below starts as
    ''' an empty DataSet instead.
    ''' </summary>
    Private DSObj As DataSet
    Dim dsOM As New DataSet
    Dim strLang As String = "en-US"
    Dim p_Result As Integer
    Private intResult As Integer
    Dim colParam As Collection
    Dim colParamName As Collection
    Dim ColnEntVar() As Collection
    Dim strTName As String
    Dim XMLSchema As String
    ''' <summary>
    ''' An upper bound of 2 gives three elements, indexes 0 to 2, for both StrRet and StrLclRet.
    ''' </summary>
    Dim StrRet(2) As String
    Dim StrLclRet(2) As String
    ''' <summary>
    ''' Starts as an empty ERRMSG element rather than an empty string.
    ''' </summary>
    Dim strerrmsg As String = "<ERRMSG></ERRMSG>"
    Dim strUnqID As String
    Dim strLogDtTime As String
    Dim strUsrID As String
    Dim strMnuID As String
    Dim strScrID As String
    Dim strLogDt As String
    Dim strOPRTN As String
    ''' <summary>
    ''' This As New field and the others like it are created each time the class is constructed, so
    ''' every instance owns separate data-access, transaction and string-helper objects.
    ''' </summary>
    Dim objBSyGen As New WELNONO.THEMEPROCBSGEN.clsTHEMEPROCBSGEN
    Dim objdb As New DataAccess
    Dim objTxn As New DAComCon
    Private objTTDepr As New StrManip
    Dim objTDll As New StrManip
    Private ObjTTdll As New StrManip
    Private objTheDll As New StrManip
    Private objXMLMsg As New clsXMLMessage
    Dim objxml As New clsXMLMessage
    'Added for Usage of STATIC PROPERTIES in the mentioned CBS_Config.dll
    Private objBConfg As New CBS_Config
    'Added for UnAuthorized Process Creator
    Private objUnAuth As New TTUnAuthorized
    Private objbr As New BRValidation.ClsBRValidation
#End Region
    ''' <summary>
    ''' Sits outside the Declaration region but is initialised the same way as the helpers inside
    ''' it.
    ''' </summary>
    Dim objtll As New StrManip
End Class

''' <summary>
''' Repeats DAL_SARPERREG's declarations and initial values, except objtll; the two classes are
''' independent and do not inherit from each other.
''' </summary>
Public Class DAL_SellingEntry

#Region "Declaration"

    Private DSObj As DataSet
    Dim dsOM As New DataSet
    Dim strLang As String = "en-US"
    Dim p_Result As Integer
    Private intResult As Integer
    Dim colParam As Collection
    Dim colParamName As Collection
    Dim ColnEntVar() As Collection
    Dim strTName As String
    Dim XMLSchema As String
    Dim StrRet(2) As String
    Dim StrLclRet(2) As String
    Dim strerrmsg As String = "<ERRMSG></ERRMSG>"
    Dim strUnqID As String
    Dim strLogDtTime As String
    Dim strUsrID As String
    Dim strMnuID As String
    Dim strScrID As String
    Dim strLogDt As String
    Dim strOPRTN As String
    Dim objBSyGen As New WELNONO.THEMEPROCBSGEN.clsTHEMEPROCBSGEN
    Dim objdb As New DataAccess
    Dim objTxn As New DAComCon
    Private objTTDepr As New StrManip
    Dim objTDll As New StrManip
    Private ObjTTdll As New StrManip
    Private objTheDll As New StrManip
    Private objXMLMsg As New clsXMLMessage
    Dim objxml As New clsXMLMessage
    Private objBConfg As New CBS_Config
    Private objUnAuth As New TTUnAuthorized
    Private objbr As New BRValidation.ClsBRValidation
#End Region

End Class
End Namespace
