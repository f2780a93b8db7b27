''' <summary>
''' The rules behind saving: the PSI, no answer above zero, the signature flag, a failed upload,
''' a feedback number that is no single path segment, and a session without an HO code.
''' </summary>
Public Class SaveRuleTests

    ''' <summary>
    ''' A failed save sends this error script.
    ''' </summary>
    Private Const SaveError As String = "ShowError('Error','Failed to Save Patient Feedback.');"

    ''' <summary>
    ''' Opens the sample inpatient's page, then posts it back with btnHiddenSave as the event
    ''' target.
    ''' </summary>
    Private Shared Function Save(ByVal client As Net.Http.HttpClient, ByVal slNo As String, ByVal ParamArray fields() As String) As String
        Dim url As String = PageUrl("PT0001", "IP0001", "1", slNo)
        Return PostBack(client, url, GetPage(client, url), "btnHiddenSave", fields)
    End Function

    Private Shared Function Signature() As String
        ' A small base64 PNG data URL, posted in hdnImgEditor.
        Return "data:image/png;base64," + Convert.ToBase64String(New Byte() {137, 80, 78, 71})
    End Function

    <Fact>
    Public Sub ThePsiDividesByTheTopRankValueAndCountsOnlyAnswersAboveZero()
        ' Adding rank value 0 lets a zero answer be posted.
        WithRanks("INSERT INTO PF_RANK VALUES (100, 'NONE', '', 0)",
            Sub()
                Dim slNo As String = NewFeedBack()
                Save(SignIn("U1"), slNo, Rating(1, 5), "on", Rating(2, 5), "on", Rating(3, 0), "on")
                ' A zero answer is stored as 0, not as the -1 of an unanswered question.
                Assert.Equal("5|5|0|-1|-1|-1", Scalar("SELECT STRING_AGG(PDN_ANSWER::TEXT, '|' ORDER BY PFOP_SLNO) FROM PF_FEEDBACKDETL WHERE PFB_SLNO = @p0", slNo))
                ' (5 + 5) / (2 answers * top rank 5) * 100, with ranks 0 to 5
                Assert.Equal(100D, CDec(Scalar("SELECT PBN_PSI FROM PF_FEEDBACK WHERE PFB_SLNO = @p0", slNo)))
            End Sub)
    End Sub

    <Fact>
    Public Sub WithNoAnswerAboveZeroNothingIsStoredAndTheGridComesBack()
        WithRanks("INSERT INTO PF_RANK VALUES (100, 'NONE', '', 0)",
            Sub()
                Dim slNo As String = NewFeedBack()
                ' The only answer is 0, which counts as no answer.
                Dim html As String = Save(SignIn("U1"), slNo, Rating(1, 0), "on")
                Assert.Contains("ShowError('Warning','Please answer any question.');", html)
                Assert.Contains("How was the food?", html)
                Assert.Equal(0L, DetailCount(slNo))
                ' The header is never updated, so its PSI stays NULL.
                Assert.IsType(Of DBNull)(Scalar("SELECT PBN_PSI FROM PF_FEEDBACK WHERE PFB_SLNO = @p0", slNo))
            End Sub)
    End Sub

    <Fact>
    Public Sub TheSignatureFlagNSavesAndShowsNothing()
        Dim slNo As String = NewFeedBack()
        ' With the signature flag "N", no row is stored and neither message is shown.
        Dim html As String = Save(SignIn("U1"), slNo, Rating(1, 5), "on", "hdnIsSignature", "N")
        Assert.Equal(0L, DetailCount(slNo))
        Assert.DoesNotContain("ShowSuccess();$", html)
        Assert.DoesNotContain("ShowError('", html)
    End Sub

    <Fact>
    Public Sub AFailedUploadStoresNothingShowsTheSaveErrorAndIsLogged()
        Dim slNo As String = NewFeedBack()
        ' The scanned-file record for this number names an FTP server that is not there.
        Scalar("INSERT INTO SCANNEDFILE VALUES (@p0, 'ftp://127.0.0.1:1', 'nobody', 'none')", slNo)
        ' Uploading to the unreachable server fails before any answer is stored.
        Dim html As String = Save(SignIn("U1"), slNo, Rating(1, 5), "on", "hdnIsSignature", "Y", "hdnImgEditor", Signature())
        Assert.Contains(SaveError, html)
        Assert.Equal(0L, DetailCount(slNo))
        ' The log line names the page's path and query string.
        Assert.Contains("Failed to Save images in the form. Exception Path : /PF/FeedBackEntryBypatient.aspx?pt_no=PT0001&ipNo=IP0001&formSlNo=1&fbSlNo=" + slNo, File.ReadAllText(LogFile))
    End Sub

    <Fact>
    Public Sub AFeedbackNumberThatIsNotOnePathSegmentIsNotUploaded()
        ' A number ending in "/.." is more than one path segment.
        Dim slNo As String = NewId() + "/.."
        Scalar("INSERT INTO PF_FEEDBACK (PFB_SLNO) VALUES (@p0)", slNo)
        Dim html As String = Save(SignIn("U1"), slNo, Rating(1, 5), "on", "hdnIsSignature", "Y", "hdnImgEditor", Signature())
        Assert.Contains(SaveError, html)
        Assert.Equal(0L, DetailCount(slNo))
        ' No folder is created under PF for the number's first segment.
        Assert.False(Directory.Exists(Path.Combine(FtpDir, "PF", slNo.Split("/"c)(0))))
    End Sub

    <Fact>
    Public Sub ASessionWithoutAnHoCodeFailsToSave()
        Dim slNo As String = NewFeedBack()
        ' An empty HO code leaves the session without one, so the save fails and stores nothing.
        Dim html As String = Save(SignIn("U1", ""), slNo, Rating(1, 5), "on")
        Assert.Contains(SaveError, html)
        Assert.Equal(0L, DetailCount(slNo))
    End Sub

End Class
