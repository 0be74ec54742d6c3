' Declares working fields and helper objects for a data-access class whose only member with
' behaviour is the ScrXmlSchema property. That property reads and writes the private XMLSchema
' string. The New helpers are created per instance.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Data
Imports WELNONO.THEMEPROCBSGEN
Imports THEMEPROCBSFRW.FRW.TTDeveloper
Imports TTDataAccess.FRW.TTDataAccess
Imports THEMEPROCBSFRW.FRW.TTErrorHandler
Imports WELNONO.DAL_THEMEPROCBS.clsTHEMEPROCBS
Imports THEMEPROCBSFRW.FRW.TTXMLMessage
Imports THEMEPROCBSFRW.FRW.TTSeqCreator
Namespace INTACCTS.DAL
Public Class DAL_LoanMasterEntry

#Region "Class Level Declaration"

    Dim objTDll As New StrManip
    Dim objBnkSys As New DAL_THEMEPROCBS.clsTHEMEPROCBS
    Dim objTxn As New DAComCon
    Dim objSeq As clsDAL_SeqCreator
    Dim objXMLMsg As New clsXMLMessage
    Dim objTTDepr As New StrManip
    Dim ObjTTdll As New StrManip
    Dim objTheDll As New StrManip
    Dim DSObj As DataSet
    Dim colResult() As Collection
    Dim colParam As Collection
    Dim colParamName As Collection
    Dim intResult As Int32
    Dim p_Result As Int32
    ''' <summary>
    ''' Backed by the XMLSchema field declared after it. VB resolves class members regardless of
    ''' declaration order, so this compiles.
    ''' </summary>
    Public Property ScrXmlSchema() As String
        Get
            Return XMLSchema
        End Get
        Set(ByVal value As String)
            XMLSchema = value
        End Set
    End Property
    Dim XMLSchema As String
    ''' <summary>
    ''' Upper bound 2 gives each array three slots, indices 0 to 2.
    ''' </summary>
    Dim StrRet(2), StrLclRet(2) As String
    Dim StrErrMsg As String

#End Region
End Class
End Namespace
