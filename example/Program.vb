' Plays the business layer: fetches the medical aid record whose serial number is given on the
' command line and prints the returned status and XML.
Module Program
    Sub Main(args As String())
        Dim objMedicalAid As New WELNONO.INTACCTS.DAL.DAL_MedicalAid
        Dim strRet() As String = objMedicalAid.FnFtchMedAid("EXAMPLE", args(0))
        Console.WriteLine(strRet(0))
        Console.WriteLine(strRet(1))
    End Sub
End Module
