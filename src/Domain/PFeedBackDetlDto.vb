Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>
    ''' One answered (or unanswered, -1) question of a feedback.
    ''' </summary>
    Public Class PFeedBackDetlDto
        ''' <summary>"N" for a new row.</summary>
        Public Property ActionReq As String
        Public Property AnswerValue As Long
        Public Property OptionSlNo As Long
        Public Property GroupId As Long
        Public Property SubGroupId As Long
        Public Property Remarks As String
    End Class

End Namespace
