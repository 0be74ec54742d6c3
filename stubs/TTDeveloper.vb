' Stand-in for the outside framework's string helpers (THEMEPROCBSFRW.FRW.TTDeveloper).
Namespace THEMEPROCBSFRW.FRW.TTDeveloper

    Public Class StrManip
        ''' <summary>The DataSet's rows as XML, without schema.</summary>
        Public Function FnDSToXML(ByVal ds As DataSet) As String
            Return ds.GetXml()
        End Function
    End Class

End Namespace
