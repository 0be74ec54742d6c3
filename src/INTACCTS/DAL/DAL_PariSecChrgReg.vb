' Holds private state for a data-access class in the INTACCTS.DAL namespace and exposes its XML
' schema string through ScrXmlSchema, whose getter and setter read and write a single backing
' field.
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports TTDataAccess.FRW.TTDataAccess
Imports THEMEPROCBSFRW.FRW
Imports THEMEPROCBSFRW.FRW.TTXMLMessage
Imports WELNONO.THEMEPROCBSGEN
Imports System.Linq.QueryableExtensions
Imports System.Linq.Dynamic
Namespace INTACCTS.DAL
 ''' <summary>
 ''' Because it inherits MarshalByRefObject, callers across an AppDomain boundary work through a
 ''' proxy to this object.
 ''' </summary>
 Public Class DAL_PariSecChrgReg : Inherits MarshalByRefObject
    Dim objTDll As New FRW.TTDeveloper.StrManip
    Dim objBnkSys As New WELNONO.DAL_THEMEPROCBS.clsTHEMEPROCBS 
    Dim objTxn As New DAComCon
    ''' <summary>
    ''' There is no New here, so objSeq is Nothing until it is assigned, and using it earlier throws
    ''' NullReferenceException.
    ''' </summary>
    Dim objSeq As FRW.TTSeqCreator.clsDAL_SeqCreator
    Dim objXMLMsg As New TTXMLMessage.clsXMLMessage
    Dim objTTDepr As New FRW.TTDeveloper.StrManip
    Dim ObjTTdll As New FRW.TTDeveloper.StrManip
    Dim objTheDll As New FRW.TTDeveloper.StrManip
    Dim DSObj As Data.DataSet
    Dim colResult() As Collection
    Dim colParam As Collection
    Dim colParamName As Collection
    Dim intResult As Integer
    Dim p_Result As Integer
    Dim StrRet(2) As String
    Dim StrLclRet(2) As String
    Dim StrErrMsg, XMLSchema As String

    Public Property ScrXmlSchema() As String
        Get
            ScrXmlSchema = XMLSchema
        End Get
        Set(ByVal Value As String)
            XMLSchema = Value
        End Set
    End Property
End Class
 End Namespace
