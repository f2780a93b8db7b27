Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>
    ''' A patient feedback header with the answers to save under it.
    ''' </summary>
    Public Class PFeedBackDto
        Public Property FeedBackSlNo As String
        Public Property CancelledStatus As Boolean
        Public Property FeedBackList As List(Of PFeedBackDetlDto)
        Public Property PSI As Double
        Public Property UserCode As String
        Public Property EntryUser As String
        Public Property HoCode As String
    End Class

End Namespace
