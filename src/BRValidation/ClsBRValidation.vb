Namespace BRValidation
''' <summary>
''' Business-rule validation of a screen's data. The rules of a screen (menu id) and operation
''' come from BR_sSelRules; each holds a condition, as a DataTable expression, that every data
''' row must meet, the message shown when one does not, and whether the rule may be overridden.
''' </summary>
Public Class ClsBRValidation

    Dim objTxn As New DAComCon

    Public Function FnBrValidation(ByVal strScreen As String, ByVal strXML As String, ByVal strMode As String, ByVal strUniqueId As String, ByVal strLang As String,
                                   ByVal AllowOverride As String, ByVal ScrXmlCaption As String, ByVal strCrtdDtTime As String, ByVal strCrtdBy As String) As String()
        Return FnBrValidation(strScreen, strXML, strMode, strUniqueId, strLang, CBool(AllowOverride), ScrXmlCaption, strCrtdDtTime, strCrtdBy, "", "")
    End Function

    ''' <summary>
    ''' Element 0 is "0" when every rule holds, or when only rules that may be overridden fail and
    ''' AllowOverride is True, else "-1". Element 1 holds the failed rules' messages, separated by
    ''' spaces, in ERRMSG.
    ''' </summary>
    Public Function FnBrValidation(ByVal strScreen As String, ByVal strXML As String, ByVal strMode As String, ByVal strUniqueId As String, ByVal strLang As String,
                                   ByVal AllowOverride As Boolean, ByVal ScrXmlCaption As String, ByVal strCrtdDtTime As String, ByVal strCrtdBy As String,
                                   ByVal strOption1 As String, ByVal strOption2 As String) As String()
        Dim StrRet(2) As String
        Dim dsData As New DataSet
        Dim colParam As New Collection
        Dim lstErrMsg As New List(Of String)
        StrRet(0) = "0"
        dsData.ReadXml(New IO.StringReader(strXML))
        colParam.Add(strScreen)
        colParam.Add(strMode)
        For Each drRule As DataRow In objTxn.FuncSPRtnDS(strUniqueId, "BR_sSelRules", colParam).Tables(0).Rows
            For Each dtData As DataTable In dsData.Tables
                If dtData.Select(drRule("Condition")).Length < dtData.Rows.Count Then
                    lstErrMsg.Add(drRule("ErrMsg"))
                    If Not (AllowOverride And drRule("Overridable")) Then StrRet(0) = "-1"
                    Exit For
                End If
            Next
        Next
        StrRet(1) = "<ERRMSG>" & String.Join(" ", lstErrMsg) & "</ERRMSG>"
        Return StrRet
    End Function

End Class
End Namespace
