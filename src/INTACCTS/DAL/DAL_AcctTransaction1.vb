' Holds state for a class derived from MarshalByRefObject, so code in another application domain
' uses an instance through a proxy rather than a copy. ScrXmlSchema, its only public member, reads
' and writes the private XMLSchema string.
Imports System.Data.SqlClient
Imports TTDataAccess.FRW.TTDataAccess
Imports THEMEPROCBSFRW.FRW.TTSeqCreator
Imports THEMEPROCBSFRW.FRW.TTXMLMessage
Imports THEMEPROCBSFRW.FRW.TTDeveloper
Imports WELNONO.DAL_THEMEPROCBS

Namespace INTACCTS.DAL
    Public Class DAL_AcctTransaction1
        Inherits System.MarshalByRefObject
        Private objTDll As New StrManip
        Private objBnkSys As New clsTHEMEPROCBS
        Private objTxn As New DAComCon
        ''' <summary>
        ''' Not created with New, so it holds Nothing until something is assigned.
        ''' </summary>
        Private objSeq As clsDAL_SeqCreator
        Private objXMLMsg As New clsXMLMessage
        Dim objTTDepr As New StrManip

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
End Namespace
