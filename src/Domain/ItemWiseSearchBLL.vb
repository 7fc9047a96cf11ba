Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>Item searches of the pharmacy store.</summary>
    Public Class ItemWiseSearchBLL
    End Class

End Namespace
