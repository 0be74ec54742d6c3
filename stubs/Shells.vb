' Plain stand-ins for outside framework classes that the DAL only creates and holds
' (configuration, unauthorized-process creator, error handler).
Namespace THEMEPROCBSFRW.FRW.CBS_Config
    Public Class CBS_Config
    End Class
End Namespace

Namespace THEMEPROCBSFRW.FRW.TTUnAuthorized
    Public Class TTUnAuthorized
    End Class
End Namespace

Namespace THEMEPROCBSFRW.FRW.TTErrorHandler
    Public Class ErrorHandler
    End Class
End Namespace
