''' <summary>
''' The rules behind opening the form: the age text, the outpatient gender, the grid's headings
''' and rating columns, a closed or cancelled feedback, no ranks, a form without questions, and
''' the reload after a print.
''' </summary>
Public Class PatientAndGridRuleTests

    ''' <summary>
    ''' Each case creates its own inpatient, so for example 0 years, 2 months, 10 days gives "2M
    ''' 10D".
    ''' </summary>
    <Theory>
    <InlineData(5, 3, 10, "5Y 3M 10D")>
    <InlineData(0, 2, 10, "2M 10D")>
    <InlineData(0, 0, 9, "9D")>
    Public Sub TheAgeTextShowsOnlyTheNonZeroParts(ByVal years As Integer, ByVal months As Integer, ByVal days As Integer, ByVal expected As String)
        Dim ptNo As String = NewPatient("M", years, months, days, True)
        ' The ipNo "I" + ptNo matches the admission NewPatient inserts for the patient.
        Dim html As String = GetPage(SignIn("U1"), PageUrl(ptNo, "I" + ptNo, "1", "FB1001"))
        Assert.Equal(expected, FieldValue(html, "txtAge0"))
    End Sub

    ''' <summary>
    ''' "M" gives "Male", while an unknown code gives empty text.
    ''' </summary>
    <Theory>
    <InlineData("M", "Male")>
    <InlineData("U", "")>
    Public Sub TheOutpatientGenderIsSpelledOutForMAndF(ByVal code As String, ByVal expected As String)
        Dim ptNo As String = NewPatient(code, 30, 0, 0, False)
        ' NewPatient inserts the outpatient's visit on the feedback date, so the outpatient list
        ' finds it.
        Dim html As String = GetPage(SignIn("U1"), PageUrl(ptNo, "0", "1", "FB1001"))
        Assert.Equal(expected, FieldValue(html, "txtOpGender"))
        ' For 30 years, 0 months and 0 days, the age shows only "30Y".
        Assert.Equal("30Y", FieldValue(html, "txtOpAge1"))
    End Sub

    <Fact>
    Public Sub EachGroupHasOneHeadingRowAndEachSubGroupIsNamedOnItsFirstRow()
        Dim html As String = GetPage(SignIn("U1"), PageUrl("PT0001", "IP0001", "1", "FB1001"))
        ' Row ctl02 heads the first group and row ctl06 the second; each heading keeps the group
        ' name in a hidden field.
        Assert.Equal("Nursing Care", FieldValue(html, "grdOptions_ctl02_hidGroup_0"))
        Assert.Equal("Facilities", FieldValue(html, "grdOptions_ctl06_hidGroup_4"))
        Assert.Equal(2, Regex.Matches(html, "font-weight:bold;"">(Nursing Care|Facilities)<").Count)
        Assert.Equal(1, Regex.Matches(html, ">Attitude<").Count)
        Assert.Equal(1, Regex.Matches(html, ">Room<").Count)
        ' A heading row has no rating boxes and no serial; question rows are numbered 1 to 6.
        Assert.DoesNotContain("grdOptions$ctl02$chk", html)
        Assert.Contains("grdOptions$ctl09$chk5", html)
        ' Eight rows, ctl02 to ctl09, are two headings and six questions, so the last question is
        ' numbered 6.
        Assert.Matches("(?s)6\s*<input name=""grdOptions\$ctl09\$hidGroup""", html)
    End Sub

    <Fact>
    Public Sub RatingColumnsAndAnswerValuesExistOnlyForConfiguredRanks()
        ' Rank value 2 is removed and value 0 is added, so the rating columns should follow the
        ' configured values.
        WithRanks("DELETE FROM PF_RANK WHERE PFN_VALUE = 2; INSERT INTO PF_RANK VALUES (100, 'NONE', '', 0)",
            Sub()
                Dim html As String = GetPage(SignIn("U1"), PageUrl("PT0001", "IP0001", "1", "FB1001"))
                Assert.Contains("grdOptions$ctl03$chk0", html)
                Assert.Contains("grdOptions$ctl03$chk1", html)
                Assert.DoesNotContain("grdOptions$ctl03$chk2", html)
                ' A val<value> field holds the value only when that rank exists.
                Assert.Equal("0", FieldValue(html, "val0"))
                Assert.Equal("", FieldValue(html, "val2"))
                Assert.Equal("5", FieldValue(html, "val5"))
            End Sub)
    End Sub

    <Fact>
    Public Sub AClosedOrCancelledFeedbackOpensWithTheSavesDisabled()
        ' One header is closed and one is cancelled; both still show the questions.
        For Each slNo As String In {NewFeedBack(closed:="Y"), NewFeedBack(canceled:="Y")}
            Dim html As String = GetPage(SignIn("U1"), PageUrl("PT0001", "IP0001", "1", slNo))
            Assert.Matches("id=""btnSave""[^>]*disabled", html)
            Assert.Matches("id=""btnSaveAndPrint""[^>]*disabled", html)
            Assert.Contains("How was the food?", html)
        Next
    End Sub

    <Fact>
    Public Sub WithoutRanksThePageAsksForThemAndCannotSave()
        ' All ranks are deleted, and WithRanks restores them afterwards.
        WithRanks("DELETE FROM PF_RANK",
            Sub()
                Dim html As String = GetPage(SignIn("U1"), PageUrl("PT0001", "IP0001", "1", "FB1001"))
                Assert.Contains("ShowError('Error','Please set Ranks.')", html)
                Assert.Matches("id=""btnSave""[^>]*disabled", html)
                Assert.DoesNotContain("How was the food?", html)
                ' Without ranks the patient details are still filled, though no questions appear.
                Assert.Equal("JOHN MATHEW", FieldValue(html, "txtPtName"))
            End Sub)
    End Sub

    <Fact>
    Public Sub AFormWithoutQuestionsSaysSo()
        ' Form 99 has no questions.
        Dim html As String = GetPage(SignIn("U1"), PageUrl("PT0001", "IP0001", "99", "FB1001"))
        Assert.Contains("There is no Questions to answer.", html)
        Assert.DoesNotContain("id=""grdOptions""", html)
    End Sub

    <Fact>
    Public Sub AfterAPrintThatFollowedASaveThePageOnlyClosesTheCallingDialog()
        ' TYPE=SaveAndPrint is the reload after a print. The page only closes the parent dialog
        ' and clicks its show button, with no grid and no patient details.
        Dim html As String = GetPage(SignIn("U1"), PageUrl("PT0001", "IP0001", "1", "FB1001") + "&TYPE=SaveAndPrint")
        Assert.Contains("window.parent.$('#CallingPageDiv').dialog('close');", html)
        Assert.Contains("window.parent.$('#btnShow').click();", html)
        Assert.DoesNotContain("SetDatatable();//", html)
        Assert.DoesNotContain("How was the food?", html)
        Assert.Equal("", FieldValue(html, "txtPtName"))
    End Sub

End Class
