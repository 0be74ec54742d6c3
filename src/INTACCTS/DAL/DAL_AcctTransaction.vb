' Declares state for a data access class that derives from MarshalByRefObject, so callers in
' another application domain reach an instance through a proxy instead of receiving a copy. Its
' only public member, ScrXmlSchema, stores a string in the private XMLSchema field and returns it.
Imports System.Data.SqlClient
Imports TTDataAccess.FRW.TTDataAccess
Imports THEMEPROCBSFRW.FRW.TTSeqCreator
Imports THEMEPROCBSFRW.FRW.TTXMLMessage
Imports THEMEPROCBSFRW.FRW.TTDeveloper
Imports WELNONO.DAL_THEMEPROCBS

Namespace INTACCTS.DAL
    '<GEN>
    Public Class DAL_AcctTransaction
        Inherits System.MarshalByRefObject

        Private objTDll As New StrManip
        Private objBnkSys As New clsTHEMEPROCBS
        'Variable declartion
        Private objTxn As New DAComCon
        ''' <summary>
        ''' Declared without New, so it is Nothing until an object is assigned.
        ''' </summary>
        Private objSeq As clsDAL_SeqCreator
        Private objXMLMsg As New clsXMLMessage

        Private DSObj As DataSet
        Private colResult() As Collection
        Private colParam As Collection
        Private colParamName As Collection
        Private intResult, p_Result As Integer
        Private StrRet(2), StrLclRet(2) As String
        Private StrErrMsg As String
        Private XMLSchema As String

        Public Property ScrXmlSchema() As String
            Get
                Return XMLSchema
            End Get
            Set(ByVal Value As String)
                XMLSchema = Value
            End Set
        End Property

    End Class
    '<END GEN>
End Namespace
