' Declares a remotable data-access class with helper objects, dataset and collection fields,
' status and message fields, and an XmlSchema property over a private string.
Imports System.Data
Imports System.Data.SqlClient
Imports THEMEPROCBSFRW.FRW.TTErrorHandler
Imports TTDataAccess.FRW.TTDataAccess
Imports THEMEPROCBSFRW.FRW.TTDeveloper
Imports THEMEPROCBSFRW.FRW.TTSeqCreator
Imports THEMEPROCBSFRW.FRW.TTUnAuthorized
Imports WELNONO.DAL_THEMEPROCBS

Imports System.Runtime.Remoting
Imports THEMEPROCBSFRW.FRW.TTXMLMessage
Namespace INTACCTS.DAL
''' <summary>
''' MarshalByRefObject as base lets remoting callers reach an instance by reference across
''' application domains.
''' </summary>
Public Class DAL_GOIAccuredInterest : Inherits MarshalByRefObject

    Private objTDll As New StrManip
    Dim objBnkSys As New WELNONO.DAL_THEMEPROCBS.clsTHEMEPROCBS
    Dim objTxn As New DAComCon
    ''' <summary>
    ''' No New, so Nothing until assigned.
    ''' </summary>
    Dim objSeq As clsDAL_SeqCreator
    Dim objXMLMsg As New clsXMLMessage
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

#Region "Property"
    'Property is used to set and get the value for XmlSchema
    Public Property ScrXmlSchema() As String
        Get
            Return XMLSchema
        End Get
        Set(ByVal Value As String)
            ' The setter keeps the value unchanged; until it runs, the getter returns Nothing.
            XMLSchema = Value
        End Set
    End Property
#End Region

End Class
End Namespace
