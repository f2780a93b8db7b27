Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>
    ''' A rank of the answer scale. The page only creates it.
    ''' </summary>
    Public Class PFeedBackRankDto
    End Class

End Namespace
