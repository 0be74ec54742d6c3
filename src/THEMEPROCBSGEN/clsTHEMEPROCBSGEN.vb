Namespace THEMEPROCBSGEN
''' <summary>
''' General helpers for the DAL classes.
''' </summary>
Public Class clsTHEMEPROCBSGEN

    ''' <summary>
    ''' The value of the entity variable named strName, from the Collections (items "Name" and
    ''' "Value") that clsXMLMessage.FuncGetXMLString fills; "" when it is absent.
    ''' </summary>
    Public Function FnRtnEntColValue(ByVal colnEntVar() As Collection, ByVal strName As String) As String
        For Each colEntVar As Collection In colnEntVar
            If colEntVar("Name") = strName Then Return colEntVar("Value")
        Next
        Return ""
    End Function

End Class
End Namespace
