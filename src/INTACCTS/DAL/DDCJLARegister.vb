' Declares two data-access classes that hold helper objects and state fields and expose one
' read-write property, ScrXmlSchema. Both inherit MarshalByRefObject, so callers in another
' application domain work with a proxy that reaches the original instance. The property is the
' only public member of each class, and it stores whatever value it receives with no checks.
Imports TTDataAccess.FRW.TTDataAccess
Imports THEMEPROCBSFRW.FRW.TTDeveloper
Imports THEMEPROCBSFRW.FRW.TTXMLMessage
Imports WELNONO.DAL_THEMEPROCBS
Imports THEMEPROCBSFRW.FRW.TTSeqCreator

Namespace INTACCTS.DAL


    ''' <summary>
    ''' Inheriting MarshalByRefObject means the instance is passed by reference across
    ''' application-domain boundaries instead of being copied.
    ''' </summary>
    Public Class DAL_DDCJLARegister
        Inherits System.MarshalByRefObject

        Private objTDll As New StrManip
        Private objBnkSys As New clsTHEMEPROCBS
        Private objTxn As New DAComCon
        ''' <summary>
        ''' There is no New here, so this stays Nothing until it is assigned.
        ''' </summary>
        Private objSeq As clsDAL_SeqCreator
        Private objXMLMsg As New clsXMLMessage
        Private objTTDepr As New StrManip
        Private ObjTTdll As New StrManip
        Private objTheDll As New StrManip
        Private DSObj As DataSet
        Private colResult() As Collection
        Private colParam As Collection
        Private colParamName As Collection
        Private intResult As Integer
        Private p_Result As Integer
        Private StrRet(2) As String
        Private StrLclRet(2) As String
        Private StrErrMsg As String
        Private XMLSchema As String
        Private strLang As String = "en-US"
        Dim ColnEntVar() As Collection
        Dim strTName As String
        Dim strUnqID, strLogDtTime As String
        Dim strUsrID, strMnuID, strScrID As String
        Dim strLogDt As String
        Dim strOPRTN As String
#Region "Property Definitions"

        ''' <summary>
        ''' The getter returns the private XMLSchema field, which is Nothing until the setter has
        ''' run.
        ''' </summary>
        Public Property ScrXmlSchema() As String

            Get
                Return XMLSchema
            End Get

            Set(ByVal Value As String)

                ' The value is stored as given. Nothing and empty strings are accepted.
                XMLSchema = Value


            End Set


        End Property
#End Region


    End Class
End Namespace

Namespace INTACCTS.DAL
''' <summary>
''' This class follows the same remoting pattern: the instance stays in its own application domain
''' and remote callers go through a proxy.
''' </summary>
Public Class DAL_DebenAndBondsSelling
    Inherits System.MarshalByRefObject
    Private objTDll As New StrManip
    Private objBnkSys As New clsTHEMEPROCBS
    Private objTxn As New DAComCon
    ''' <summary>
    ''' The type is written with its full namespace. The field is left as Nothing because it has no
    ''' New.
    ''' </summary>
    Private objSeq As THEMEPROCBSFRW.FRW.TTSeqCreator.clsDAL_SeqCreator
    Private objXMLMsg As New THEMEPROCBSFRW.FRW.TTXMLMessage.clsXMLMessage
    Private DSObj As DataSet
    Private colResult() As Collection
    Private colParam As Collection
    Private colParamName As Collection
    Private intResult As Integer
    Private p_Result As Integer
    Private StrRet(2) As String
    Private StrLclRet(2) As String
    Private StrErrMsg As String
    Private XMLSchema As String

#Region "Property Definitions"

    ''' <summary>
    ''' The getter and setter pass the value straight through to XMLSchema, and the setter does no
    ''' validation.
    ''' </summary>
    Public Property ScrXmlSchema() As String

        Get
            Return XMLSchema
        End Get

        Set(ByVal Value As String)

            XMLSchema = Value
        End Set

    End Property

#End Region

End Class
End Namespace
