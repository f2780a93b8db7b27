Imports System.Net

''' <summary>
''' One test for each job of the page, on the sample data: open for an inpatient and an outpatient,
''' save, save with a signature, save and print, and the session check.
''' </summary>
Public Class JobTests

    ''' <summary>
    ''' A successful save sends this script: it shows success, then clicks the dialog's close
    ''' button.
    ''' </summary>
    Private Const SuccessScript As String = "ShowSuccess();$('#btnDialogClose').click();"

    <Fact>
    Public Sub OpensTheFormForAnInpatient()
        ' The patient number is sent in lower case with a trailing space. The page shows it
        ' trimmed and in upper case, the form PatientNumberConvert gives.
        Dim html As String = GetPage(SignIn("U1"), PageUrl("pt0001 ", "IP0001", "1", "FB1001"))
        Assert.Equal("IP0001", FieldValue(html, "txtIpNo"))
        Assert.Equal("PT0001", FieldValue(html, "txtPtNo"))
        Assert.Equal("JOHN MATHEW", FieldValue(html, "txtPtName"))
        Assert.Equal("M", FieldValue(html, "txtGender"))
        ' Only the non-zero parts of the age appear, here years and months.
        Assert.Equal("45Y 3M", FieldValue(html, "txtAge0"))
        Assert.Equal("B-12 / DELUXE", FieldValue(html, "txtRoom"))
        Assert.Equal("10/12/2026", FieldValue(html, "txtAdmnDate"))
        Assert.Equal("15/12/2026", FieldValue(html, "txtDiscDate"))
        Assert.Equal("Dr.ANIL KUMAR", FieldValue(html, "txtDoctor"))
        ' An inpatient page carries the inpatient table only.
        Assert.DoesNotContain("id=""tblOp""", html)
        ' The ranks appear highest value first, the order GetRanks returns.
        Assert.Contains("<span class='RankCss'>Rank </span>Excellent<span class='RankValue'>5</span>  Very Good<span class='RankValue'>4</span>", html)
        Assert.Contains("How was the food?", html)
        Assert.Contains("SetDatatable();", html)
        ' An open feedback with ranks and questions renders with no control disabled.
        Assert.DoesNotContain("disabled", html)
    End Sub

    <Fact>
    Public Sub OpensTheFormForAnOutpatient()
        ' ipNo "0" selects the outpatient layout.
        Dim html As String = GetPage(SignIn("U1"), PageUrl("PT0002", "0", "1", "FB1003"))
        Assert.Equal("PT0002", FieldValue(html, "txtOpPatientId"))
        Assert.Equal("MARY JOSEPH", FieldValue(html, "txtOpPtName"))
        ' The outpatient gender code is spelled out in full.
        Assert.Equal("Female", FieldValue(html, "txtOpGender"))
        Assert.Equal("2M 10D", FieldValue(html, "txtOpAge1"))
        Assert.Equal("OPD ROOM 3", FieldValue(html, "txtOpConsRoom"))
        Assert.Equal("15/12/2026", FieldValue(html, "txtOpConsDate"))
        Assert.Equal("JOSEPH THOMAS", FieldValue(html, "txtopNOK"))
        Assert.Equal("Dr.ANIL KUMAR", FieldValue(html, "txtOpDoctor"))
        Assert.DoesNotContain("id=""tblIp""", html)
        Assert.Contains("How was the food?", html)
    End Sub

    <Fact>
    Public Sub SavesOneDetailRowPerQuestionAndThePsi()
        ' A header of its own means the detail count starts at zero.
        Dim slNo As String = NewFeedBack()
        Dim client = SignIn("NURSE1", "HO7")
        Dim url As String = PageUrl("PT0001", "IP0001", "1", slNo)
        ' Rating(1, 5) and Rating(2, 3) tick boxes in grid rows ctl03 and ctl04. The remarks of
        ' row ctl04 are posted with spaces around them.
        Dim html As String = PostBack(client, url, GetPage(client, url), "btnHiddenSave",
            Rating(1, 5), "on", Rating(2, 3), "on", "grdOptions$ctl04$txtRemarks", " kind staff ")
        Assert.Contains(SuccessScript, html)
        ' One detail row is stored for each of the six questions, answered or not.
        Assert.Equal(6L, DetailCount(slNo))
        ' Unanswered questions are stored as -1, listed here in option-serial order.
        Assert.Equal("5|3|-1|-1|-1|-1", Scalar("SELECT STRING_AGG(PDN_ANSWER::TEXT, '|' ORDER BY PFOP_SLNO) FROM PF_FEEDBACKDETL WHERE PFB_SLNO = @p0", slNo))
        Assert.Equal("1/1/1 2/1/1 3/1/2 4/2/3 5/2/3 6/2/4", Scalar("SELECT STRING_AGG(PFOP_SLNO || '/' || GR_CODE || '/' || SG_CODE, ' ' ORDER BY PFOP_SLNO) FROM PF_FEEDBACKDETL WHERE PFB_SLNO = @p0", slNo))
        ' The remarks are stored trimmed.
        Assert.Equal("kind staff", Scalar("SELECT PDC_REMARKS FROM PF_FEEDBACKDETL WHERE PFB_SLNO = @p0 AND PFOP_SLNO = 2", slNo))
        ' (5 + 3) / (2 answers * 5 ranks) * 100
        Assert.Equal("80.00 NURSE1 HO7 N", Scalar("SELECT PBN_PSI || ' ' || PBC_ENTRYUSER || ' ' || PBC_HOCODE || ' ' || PFB_CANCELED FROM PF_FEEDBACK WHERE PFB_SLNO = @p0", slNo))
    End Sub

    <Fact>
    Public Sub SavesTheSignatureOnTheFtpServerThenTheAnswers()
        Dim slNo As String = NewFeedBack()
        ' The PNG comes from the sample files; FtpDir is the folder the FTP server writes to.
        Dim png As Byte() = File.ReadAllBytes(Path.Combine(FtpDir, "..", "..", "stubs", "TV", "img", "PatSignature.png"))
        Dim client = SignIn("U1")
        Dim url As String = PageUrl("PT0001", "IP0001", "1", slNo)
        Dim html As String = PostBack(client, url, GetPage(client, url), "btnHiddenSave", Rating(1, 4), "on",
            "hdnIsSignature", "Y", "hdnImgEditor", "data:image/png;base64," + Convert.ToBase64String(png))
        Assert.Contains(SuccessScript, html)
        ' The image lands at PF/<number>/PF_<number>.png with its bytes unchanged.
        Assert.Equal(png, File.ReadAllBytes(Path.Combine(FtpDir, "PF", slNo, "PF_" + slNo + ".png")))
        Assert.Equal(6L, DetailCount(slNo))
    End Sub

    <Fact>
    Public Sub SaveAndPrintSavesThenClicksPrint()
        Dim slNo As String = NewFeedBack()
        Dim client = SignIn("U1")
        Dim url As String = PageUrl("PT0002", "0", "1", slNo)
        ' The only answer is 2, so PSI = 2 / (1 answer * 5) * 100 = 40.
        Dim html As String = PostBack(client, url, GetPage(client, url), "hidbtnSaveandPrint", Rating(5, 2), "on")
        Assert.Contains("$('#btnPrint').click();", html)
        ' hdnType tells the page that the print follows a save.
        Assert.Equal("SaveAndPrint", FieldValue(html, "hdnType"))
        Assert.Equal(6L, DetailCount(slNo))
        Assert.Equal(40D, CDec(Scalar("SELECT PBN_PSI FROM PF_FEEDBACK WHERE PFB_SLNO = @p0", slNo)))
    End Sub

    <Fact>
    Public Sub ARequestWithoutASessionGoesToTheSignInPageAndBack()
        ' This client keeps cookies but has not signed in.
        Dim client = SignIn("")
        Dim url As String = PageUrl("PT0001", "IP0001", "1", "FB1001")
        Dim response = client.GetAsync(url).Result
        ' AllowAutoRedirect is off, so CheckSession's redirect shows as 302 Found.
        Assert.Equal(HttpStatusCode.Found, response.StatusCode)
        Dim signInUrl As String = response.Headers.Location.OriginalString
        Assert.StartsWith("/Login.aspx?ReturnUrl=", signInUrl)
        Assert.DoesNotContain("txtPtName", response.Content.ReadAsStringAsync().Result)
        ' The sign-in page takes the codes from the query and redirects to ReturnUrl. Both URLs
        ' are decoded before comparing because their encodings may differ.
        response = client.GetAsync(signInUrl + "&UserCode=U1&HoCode=HO1").Result
        Assert.Equal(WebUtility.UrlDecode(url), WebUtility.UrlDecode(response.Headers.Location.OriginalString))
        ' The same cookie container now carries the signed-in session.
        Assert.Equal("JOHN MATHEW", FieldValue(GetPage(client, url), "txtPtName"))
    End Sub

End Class
