' Code-behind for a patient feedback entry page. The page shows a patient's admission or visit
' details, a grid of feedback questions under group and subgroup headings, and one checkbox column
' per configured rank; it then stores the chosen ranks along with a satisfaction score. On first
' load, Page_Load copies the query string into hidden fields, then calls loadrank (which fills
' val0 to val5 and the rank legend), then loadGrid (which binds the questions, but only when
' loadrank found ranks), then loadPatientInfo. On postback, the two button handlers fill _pfDto
' from the session, call Save to turn checked boxes into detail rows and a PSI score, optionally
' upload a signature image over FTP, and insert the feedback. Failures are logged through
' GenFunction and shown in the browser through RunScript.
Imports System.Data
Imports Cylaza.Mediware.CAS.Core
Imports Cylaza.Mediware.CAS.Domain
Imports System.Web.UI
Imports System.Web.UI.WebControls


Partial Class PF_FeedBackEntryBypatient
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState

    ''' <summary>
    ''' Business object shared by every method; it runs all feedback, rank and patient-list queries
    ''' for the page.
    ''' </summary>
    Dim _pfBll As New PatientFeedBackBLL()
    ''' <summary>
    ''' Header DTO built up across a postback: the handlers set user and HoCode, Save adds the
    ''' serial number, detail list and PSI, and InsertFeedBackDetails receives it last.
    ''' </summary>
    Dim _pfDto As New PFeedBackDto()
    ''' <summary>
    ''' Scratch table reused by loadrank, loadPatientInfo and loadGrid; each method reassigns it
    ''' before reading, so no result carries from one method to the next.
    ''' </summary>
    Dim _dt As New DataTable()
    Private Property txtOpAge

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim patientBll As New PatientBLL()
        Dim ptNo As String = ""

        Dim objGenFun As New GenFunction()
        ' The session check runs on every request, postbacks included, before any query-string or
        ' session value is read.
        Call objGenFun.CheckSession()
        ' Everything below runs only on the first GET; on postback the grid rows, hidden fields
        ' and val fields come back from view state and posted values, which is what lets Save read
        ' the ticked boxes.
        If (Not IsPostBack) Then
            ' The raw pt_no is normalised through PatientNumberConvert, and the result is what the
            ' later queries use.
            hdnptno.Value = patientBll.PatientNumberConvert(Request("pt_no"))
            ' An ipNo of "0" marks an outpatient. Leaving hdnIpNo empty makes loadPatientInfo and
            ' loadGrid take their outpatient branches.
            If Request("ipNo") = "0" Then
                hdnIpNo.Value = ""
            Else
                hdnIpNo.Value = Request("ipNo")
            End If

            hdnFormSlNo.Value = Request("formSlNo")
            hdnFBSlNo.Value = Request("fbSlNo")
            hdnFbDate.Value = Request("fbDate")
            DivNoContent.Visible = False

            Dim rCount As String
            'Check any Feedback is Closed
            rCount = _pfBll.GetFeedBackCount(" WHERE PFB_SLNO='" + hdnFBSlNo.Value.Replace("'", "''") + "' AND (PFB_CLOSED='Y' OR PFB_CANCELED='Y') ")
            If rCount <> "0" Then
                btnSave.Disabled = True
                btnSaveAndPrint.Disabled = True
            End If
            ' PrintOnly is the default mode; hidbtnSaveandPrint switches it to SaveAndPrint after
            ' a successful insert.
            hdnType.Value = "PrintOnly"
            ' When reopened with TYPE=SaveAndPrint, the page runs inside a parent dialog. It only
            ' asks the parent to close that dialog and click its btnShow, and loads nothing
            ' itself.
            If Request("TYPE") = "SaveAndPrint" Then
                Call RunScript("window.parent.$('#CallingPageDiv').dialog('close');")
                Call RunScript(" window.parent.$('#btnShow').click();")
            Else
                ' Questions are bound only when ranks exist, since the grid's checkbox columns and
                ' the val fields both depend on them; patient details load either way.
                If (loadrank()) Then
                    Call loadGrid()
                    Call RunScript("SetDatatable();")
                End If
                Call loadPatientInfo()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Builds the rank legend and records which rank values (0 to 5) are configured. It returns
    ''' False, and disables saving, when no ranks are set.
    ''' </summary>
    Public Function loadrank() As Boolean
        Try
            Dim sHtml As String
            Dim i As Integer
            Dim dr As DataRow
            sHtml = ""
            i = 0
            ' The legend starts with the "Rank " label. The equality test below spots the first
            ' entry so that it follows the label without an extra space.
            sHtml = "<span class='RankCss'>Rank </span>"
            _dt = _pfBll.GetRanks("")
            If _dt.Rows.Count > 0 And Not IsNothing(_dt) Then
                For i = 0 To _dt.Rows.Count - 1
                    If sHtml = "<span class='RankCss'>Rank </span>" Then
                        ' Column 1 holds the rank's text, proper-cased by StrConv, and column 3
                        ' the value shown beside it; a row with text "GOOD" and value 4 adds
                        ' "Good<span class='RankValue'>4</span> ".
                        sHtml = sHtml + StrConv(_dt.Rows(i)(1).ToString(), VbStrConv.ProperCase) + "<span class='RankValue'>" + _dt.Rows(i)(3).ToString + "</span> "
                    Else
                        sHtml = sHtml + " " + StrConv(_dt.Rows(i)(1).ToString(), VbStrConv.ProperCase) + "<span class='RankValue'>" + _dt.Rows(i)(3).ToString + "</span> "
                    End If
                Next
                i = 0
                ' Each val field is set only when that rank value exists. Save reads these fields,
                ' so a ticked box for a rank that is not configured gives no answer value.
                For Each dr In _dt.Select("", "PFN_VALUE")
                    If dr("PFN_VALUE").ToString() = "0" Then
                        val0.Value = 0
                    End If
                    If dr("PFN_VALUE").ToString() = "1" Then
                        val1.Value = 1
                    End If
                    If dr("PFN_VALUE").ToString() = "2" Then
                        val2.Value = 2
                    End If
                    If dr("PFN_VALUE").ToString() = "3" Then
                        val3.Value = 3
                    End If
                    If dr("PFN_VALUE").ToString() = "4" Then
                        val4.Value = 4
                    End If
                    If dr("PFN_VALUE").ToString() = "5" Then
                        val5.Value = 5
                    End If
                Next
                DivRank.InnerHtml = sHtml
                Return True
            Else
                ' Without ranks, an answer can't be scored, so both save buttons are disabled and
                ' False stops Page_Load from binding the grid.
                Call RunScript("ShowError('Error','Please set Ranks.')")
                btnSave.Disabled = True
                btnSaveAndPrint.Disabled = True
                Return False
            End If
        Catch ex As Exception
            Dim objGenFun As New GenFunction()
            objGenFun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " _
                + ex.Message + " Exception Path : " + System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            Call RunScript("ShowError('Error','Failed to Load Rank.');")
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Fills either the inpatient or the outpatient detail table from the feedback date and the
    ''' hidden patient numbers, depending on whether hdnIpNo is set.
    ''' </summary>
    Public Function loadPatientInfo() As Boolean
        Try
            Dim objGenFun As New GenFunction()
            Dim fbDate As New Date()
            Dim j As Integer
            Dim SAge As String = ""
            ' The feedback date from the query string must be in dd/MM/yyyy form; it both filters
            ' the patient lists and, for outpatients, must match the visit date.
            objGenFun.ConvertToDate(hdnFbDate.Value, fbDate, "dd/MM/yyyy")
            ' A non-empty IP number selects the inpatient list filtered by IP and patient number;
            ' otherwise the outpatient branch below is used.
            If hdnIpNo.Value <> "" Then
                _dt = _pfBll.GetInPatientListFrontDesk(fbDate, "and IPADMISS.IP_NO='" + hdnIpNo.Value.Replace("'", "''") + "' AND patient.pt_no='" + hdnptno.Value.Replace("'", "''") + "'")
                tblIp.Visible = True
                tblOp.Visible = False
                If _dt.Rows.Count > 0 And Not IsNothing(_dt) Then

                    txtAdmnDate.Value = _dt.Rows(0)("AdmitDate").ToString()

                    ' j is never assigned, so it stays 0 and the age is read from the first row,
                    ' the same row as the other fields. Age builds as years, then months and days,
                    ' separated by spaces: 2 years, 3 months and 0 days give "2Y 3M", 0 years, 4
                    ' months and 10 days give "4M 10D", and all zeros leave it empty.
                    If (_dt.Rows(j)("PTN_YEARAGE") > 0) Then
                        If (SAge <> "") Then
                            SAge = SAge + " / "
                        End If

                        SAge = SAge & _dt.Rows(j)("PTN_YEARAGE") & "Y"

                        If (_dt.Rows(j)("PTN_MONTHAGE") > 0) Then
                            If (SAge <> "") Then
                                SAge = SAge + " "
                            End If
                            SAge = SAge & _dt.Rows(j)("PTN_MONTHAGE") & "M"
                        End If

                        If (_dt.Rows(j)("PTN_DAYAGE") > 0) Then
                            If (SAge <> "") Then
                                SAge = SAge + " "
                            End If
                            SAge = SAge & _dt.Rows(j)("PTN_DAYAGE") & "D"
                        End If
                    ElseIf (_dt.Rows(j)("PTN_MONTHAGE") > 0) Then
                        If (SAge <> "") Then
                            SAge = SAge + " / "
                        End If
                        SAge = SAge & _dt.Rows(j)("PTN_MONTHAGE") & "M"

                        If (_dt.Rows(j)("PTN_DAYAGE") > 0) Then
                            If (SAge <> "") Then
                                SAge = SAge + " "
                            End If
                            SAge = SAge & _dt.Rows(j)("PTN_DAYAGE") & "D"
                        End If
                    ElseIf (_dt.Rows(j)("PTN_DAYAGE") > 0) Then
                        If (SAge <> "") Then
                            SAge = SAge + " / "
                        End If
                        SAge = SAge & _dt.Rows(j)("PTN_DAYAGE") & "D"
                    End If
                    txtAge0.Value = SAge

                    txtDiscDate.Value = _dt.Rows(0)("DischargeDate").ToString()
                    txtDoctor.Value = "Dr." + _dt.Rows(0)("DoctorName").ToString()
                    ' The inpatient table shows the raw sex code, while the outpatient branch
                    ' below expands M and F into words.
                    txtGender.Value = _dt.Rows(0)("PTC_SEX").ToString()
                    txtPtName.Value = _dt.Rows(0)("PatientName").ToString()
                    txtIpNo.Value = _dt.Rows(0)("ip_no").ToString()
                    txtPtNo.Value = _dt.Rows(0)("pt_no").ToString()
                    ' Bed and room type are joined as "bed / type" into one box.
                    txtRoom.Value = _dt.Rows(0)("BedNo").ToString() + " / " + _dt.Rows(0)("RoomType").ToString()

                End If
            Else
                tblIp.Visible = False
                tblOp.Visible = True
                ' Besides the patient number, the outpatient query keeps only visits on the
                ' feedback date. The date is formatted with the invariant culture so it matches
                ' the dd/MM/yyyy pattern passed to TO_DATE.
                _dt = _pfBll.GetOutPatientList(fbDate, " AND patient.pt_no='" + hdnptno.Value.Replace("'", "''") + "' AND visitdetl.VSD_DATE=TO_DATE ('" + fbDate.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture) + "', 'dd/MM/yyyy') ")
                If _dt.Rows.Count > 0 And Not IsNothing(_dt) Then
                    txtOpConsDate.Value = _dt.Rows(0)("VSD_DATE").ToString()


                    ' Same age rules as the inpatient branch, again read from the first row
                    ' because j is 0.
                    If (_dt.Rows(j)("PTN_YEARAGE") > 0) Then
                        If (SAge <> "") Then
                            SAge = SAge + " / "
                        End If
                        SAge = SAge & _dt.Rows(j)("PTN_YEARAGE") & "Y"

                        If (_dt.Rows(j)("PTN_MONTHAGE") > 0) Then
                            If (SAge <> "") Then
                                SAge = SAge + " "
                            End If
                            SAge = SAge & _dt.Rows(j)("PTN_MONTHAGE") & "M"
                        End If

                        If (_dt.Rows(j)("PTN_DAYAGE") > 0) Then
                            If (SAge <> "") Then
                                SAge = SAge + " "
                            End If
                            SAge = SAge & _dt.Rows(j)("PTN_DAYAGE") & "D"
                        End If
                    ElseIf (_dt.Rows(j)("PTN_MONTHAGE") > 0) Then
                        If (SAge <> "") Then
                            SAge = SAge + " / "
                        End If
                        SAge = SAge & _dt.Rows(j)("PTN_MONTHAGE") & "M"

                        If (_dt.Rows(j)("PTN_DAYAGE") > 0) Then
                            If (SAge <> "") Then
                                SAge = SAge + " "
                            End If
                            SAge = SAge & _dt.Rows(j)("PTN_DAYAGE") & "D"
                        End If
                    ElseIf (_dt.Rows(j)("PTN_DAYAGE") > 0) Then
                        If (SAge <> "") Then
                            SAge = SAge + " / "
                        End If
                        SAge = SAge & _dt.Rows(j)("PTN_DAYAGE") & "D"
                    End If
                    txtOpAge1.Value = SAge
                    txtOpDoctor.Value = "Dr." + _dt.Rows(0)("DoctorName").ToString()
                    Dim gender As String = _dt.Rows(0)("PTC_SEX").ToString()
                    ' Any code other than M or F leaves the gender box empty.
                    If gender = "M" Then
                        txtOpGender.Value = "Male"
                    ElseIf gender = "F" Then
                        txtOpGender.Value = "Female"
                    Else
                        txtOpGender.Value = ""
                    End If

                    txtOpPtName.Value = _dt.Rows(0)("PatientName").ToString()
                    txtOpPatientId.Value = _dt.Rows(0)("pt_no").ToString()

                    txtOpConsRoom.Value = _dt.Rows(0)("CRC_DESC").ToString()

                    txtopNOK.Value = _dt.Rows(0)("VSC_CONTACTPERSON").ToString()
                End If
            End If
            Return True
        Catch ex As Exception
            Dim objGenFun As New GenFunction()
            objGenFun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " _
                + ex.Message + " Exception Path : " + System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            Call RunScript("ShowError('Error','Failed to Load Patient Info.');")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Loads the active questions of the form in hdnFormSlNo and reshapes them for display: one
    ''' heading row is inserted before each group, and repeated subgroup text is blanked. The method
    ''' then makes the grid's checkbox columns visible for the configured ranks.
    ''' </summary>
    Public Function loadGrid() As Boolean
        Try
            Dim i, j As Int16
            Dim ID, idtype As String
            i = 0
            j = 0
            ' Inpatients are looked up by IP number with type "I", outpatients by patient number
            ' with type "O", together with the session's user code.
            If hdnIpNo.Value <> "" Then
                idtype = "I"
                ID = hdnIpNo.Value
            Else
                idtype = "O"
                ID = hdnptno.Value
            End If
            _dt = _pfBll.GetFeedBackFormMaster(" A.FB_SLNO='" + hdnFormSlNo.Value.Replace("'", "''") + "' AND B.FBC_STATUS='Y'", idtype, Session("UserCode"), ID)
            If _dt.Rows.Count > 0 And Not IsNothing(_dt) Then
                ' Pairwise pass that keeps each group name only on its first row and blanks it on
                ' later rows with the same name. Rows A, A, B, A become A, "", B, "". Rows are not
                ' reordered, so one heading covers a group's rows only when the query returns them
                ' together.
                For i = 0 To _dt.Rows.Count - 1
                    For j = 0 To _dt.Rows.Count - 1
                        If i <> j Then
                            If _dt.Rows(i)("GRC_DESC").ToString() <> "" Then
                                If _dt.Rows(i)("GRC_DESC").ToString() = _dt.Rows(j)("GRC_DESC").ToString() Then
                                    _dt.Rows(j)("GRC_DESC") = ""
                                End If
                            End If

                        End If
                    Next
                Next


                Dim dtNew As DataTable = _dt.Clone()
                Dim drNew As DataRow = dtNew.NewRow()
                Dim rowCount As Integer = 0

                ' Rows that still carry a group name get a heading row first: a new row with zero
                ' keys and order, holding only the group name. Then a copy of the question row
                ' with the name blanked is added. The example above becomes heading A, q1, q2,
                ' heading B, q3, q4.
                For i = 0 To _dt.Rows.Count - 1
                    If _dt.Rows(i)("GRC_DESC").ToString() <> "" Then
                        drNew = dtNew.NewRow()
                        drNew("FB_SLNO") = 0
                        drNew("PFOP_SLNO") = 0
                        drNew("GRC_DESC") = _dt.Rows(i)("GRC_DESC").ToString()
                        drNew("FBORDER") = 0
                        dtNew.Rows.Add(drNew)

                        drNew = dtNew.NewRow()
                        drNew.ItemArray = _dt.Rows(i).ItemArray
                        drNew("GRC_DESC") = ""
                        rowCount += 1
                        dtNew.Rows.Add(drNew)
                    Else
                        drNew = dtNew.NewRow()

                        drNew.ItemArray = _dt.Rows(i).ItemArray
                        drNew("GRC_DESC") = ""
                        rowCount += 1
                        dtNew.Rows.Add(drNew)
                    End If
                Next
                ' Subgroup text is blanked the same way on the reshaped table. Heading rows have
                ' no subgroup value, so they read as empty and are skipped.
                For i = 0 To dtNew.Rows.Count - 1
                    For j = 0 To dtNew.Rows.Count - 1
                        If i <> j Then
                            If dtNew.Rows(i)("SGC_DESC").ToString() <> "" Then
                                If dtNew.Rows(i)("SGC_DESC").ToString() = dtNew.Rows(j)("SGC_DESC").ToString() Then
                                    dtNew.Rows(j)("SGC_DESC") = ""
                                End If
                            End If

                        End If
                    Next
                Next

                grdOptions.DataSource = dtNew
                grdOptions.DataBind()
                '############### Do not delete
                Dim dtRank As New DataTable()
                Dim dr As DataRow
                Dim rcount As Integer = _pfBll.GetRanksCnt()
                Dim pos5, pos4, pos3, pos2, pos1, pos0 As Integer
                ' Column index is 9 minus the rank value, so rank 5 maps to column 4 and rank 0 to
                ' column 9. Columns are only switched on here; the rest keep the visibility the
                ' grid markup gives them.
                pos5 = 4
                pos4 = 5
                pos3 = 6
                pos2 = 7
                pos1 = 8
                pos0 = 9
                dtRank = _pfBll.GetRanks("")
                For Each dr In dtRank.Select("", "PFN_VALUE")
                    If dr("PFN_VALUE").ToString() = "0" Then
                        grdOptions.Columns(pos0).Visible = True
                    End If
                    If dr("PFN_VALUE").ToString() = "1" Then
                        grdOptions.Columns(pos1).Visible = True
                    End If
                    If dr("PFN_VALUE").ToString() = "2" Then
                        grdOptions.Columns(pos2).Visible = True
                    End If
                    If dr("PFN_VALUE").ToString() = "3" Then
                        grdOptions.Columns(pos3).Visible = True
                    End If
                    If dr("PFN_VALUE").ToString() = "4" Then
                        grdOptions.Columns(pos4).Visible = True
                    End If
                    If dr("PFN_VALUE").ToString() = "5" Then
                        grdOptions.Columns(pos5).Visible = True
                    End If
                Next

                '################

            Else
                ' No active questions: the grid stays unbound and a notice is shown instead.
                DivNoContent.Visible = True
                DivNoContent.InnerHtml = "<br /><div class='cssNoContent'>There is no Questions to answer.</div>"
            End If
            Return True
        Catch ex As Exception
            Dim objGenFun As New GenFunction()
            objGenFun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " _
                + ex.Message + " Exception Path : " + System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            RunScript("ShowError('Error','Failed to Load Options.');")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Turns the posted grid into feedback detail DTOs and a PSI score. It returns True only when
    ''' at least one question got an answer above 0, and returns False for an empty grid.
    ''' </summary>
    Public Function Save() As Boolean
        Dim detlList As New List(Of PFeedBackDetlDto)
        Dim objGenFun As New GenFunction()
        Dim cnt As Integer = 0
        Dim i As Integer = 0
        Dim RankTotal As Long = 0
        Dim PSI As Double = 0.0
        Dim unAnswered As Integer = 0
        _pfDto.FeedBackSlNo = hdnFBSlNo.Value
        If grdOptions.Rows.Count > 0 Then
            For i = 0 To grdOptions.Rows.Count - 1
                ' Rows with a value in hidGroup are skipped. Only rows where it is empty are read
                ' as questions.
                If CType(grdOptions.Rows(i).FindControl("hidGroup"), HtmlControls.HtmlInputHidden).Value = "" Then
                    Dim txtRemarks As TextBox = CType(grdOptions.Rows(i).FindControl("txtRemarks"), TextBox)
                    Dim chk0 As HtmlControls.HtmlInputCheckBox = CType(grdOptions.Rows(i).FindControl("chk0"), HtmlControls.HtmlInputCheckBox)
                    Dim chk1 As HtmlControls.HtmlInputCheckBox = CType(grdOptions.Rows(i).FindControl("chk1"), HtmlControls.HtmlInputCheckBox)
                    Dim chk2 As HtmlControls.HtmlInputCheckBox = CType(grdOptions.Rows(i).FindControl("chk2"), HtmlControls.HtmlInputCheckBox)
                    Dim chk3 As HtmlControls.HtmlInputCheckBox = CType(grdOptions.Rows(i).FindControl("chk3"), HtmlControls.HtmlInputCheckBox)
                    Dim chk4 As HtmlControls.HtmlInputCheckBox = CType(grdOptions.Rows(i).FindControl("chk4"), HtmlControls.HtmlInputCheckBox)
                    Dim chk5 As HtmlControls.HtmlInputCheckBox = CType(grdOptions.Rows(i).FindControl("chk5"), HtmlControls.HtmlInputCheckBox)
                    Dim pfDetDto As New PFeedBackDetlDto()
                    '###################
                    pfDetDto.ActionReq = "N" 'NEW
                    'Checked validation
                    If chk0.Checked Then
                        If val0.Value <> "" Then
                            pfDetDto.AnswerValue = Long.Parse(val0.Value)
                        End If
                    ElseIf chk1.Checked Then
                        If val1.Value <> "" Then
                            pfDetDto.AnswerValue = Long.Parse(val1.Value)
                        End If
                    ElseIf chk2.Checked Then
                        If val2.Value <> "" Then
                            pfDetDto.AnswerValue = Long.Parse(val2.Value)
                        End If
                    ElseIf chk3.Checked Then
                        If val3.Value <> "" Then
                            pfDetDto.AnswerValue = Long.Parse(val3.Value)
                        End If
                    ElseIf chk4.Checked Then
                        If val4.Value <> "" Then
                            pfDetDto.AnswerValue = Long.Parse(val4.Value)
                        End If
                    ElseIf chk5.Checked Then
                        If val5.Value <> "" Then
                            pfDetDto.AnswerValue = Long.Parse(val5.Value)
                        End If
                    Else
                        pfDetDto.AnswerValue = -1
                        unAnswered = unAnswered + 1
                    End If
                    '###################
                    pfDetDto.OptionSlNo = CType(grdOptions.DataKeys(i).Values(0).ToString(), Long)
                    pfDetDto.GroupId = CType(grdOptions.DataKeys(i).Values(1).ToString(), Long)
                    pfDetDto.SubGroupId = CType(grdOptions.DataKeys(i).Values(2).ToString(), Long)
                    pfDetDto.Remarks = txtRemarks.Text.Trim()
                    _pfDto.CancelledStatus = False
                    detlList.Add(pfDetDto)
                    _pfDto.FeedBackList = detlList
                    ' A rank-0 answer is stored with the details but left out of both the count
                    ' and the total, so it does not lower the PSI.
                    If pfDetDto.AnswerValue > 0 Then
                        cnt = cnt + 1
                        RankTotal = RankTotal + pfDetDto.AnswerValue
                    End If
                End If
            Next
            If cnt > 0 Then
                ' GetRanks lists the highest value first.
                Dim topRank As Integer = CInt(_pfBll.GetRanks("").Rows(0)("PFN_VALUE"))
                ' Example: four answered questions worth 5, 4, 3 and 4 give RankTotal 16; with
                ' ranks 0 to 5 configured, PSI = 16 / (4 * 5) * 100 = 80. The divisor uses the
                ' highest rank value, so a top answer to every question gives 100.
                PSI = (RankTotal / (cnt * topRank)) * 100
                _pfDto.PSI = PSI
                Return True
            Else
                Return False
            End If
        End If
        Return False
    End Function
    ''' <summary>
    ''' Registers a script to run after the page or partial postback renders; with addScriptTag it
    ''' is wrapped to run on jQuery's document ready.
    ''' </summary>
    Private Sub RunScript(ByVal [Script] As String, Optional ByVal addScriptTag As Boolean = False)
        If (addScriptTag = True) Then
            [Script] = "$(document).ready(function() {   " & [Script] + "});"
        End If
        ' The key is the current time plus a random number. ScriptManager registers a repeated key
        ' for the same type only once, so the random part lets two calls in the same second both
        ' run.
        ScriptManager.RegisterClientScriptBlock(Page, Me.GetType(), Date.Now.ToString("yyyyMMddHHmmss") + CStr(Rnd(1500)), [Script], True)
    End Sub


    ''' <summary>
    ''' Marks the header row as a thead section, and turns rows whose second cell has text into
    ''' plain bold headings by clearing cells 4 to 10 and left-aligning the text. In loadGrid's
    ''' table only the inserted group heading rows keep a group name.
    ''' </summary>
    Protected Sub grdOptions_RowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs) Handles grdOptions.RowDataBound
        Try
            If e.Row.RowType = DataControlRowType.Header Then
                e.Row.TableSection = TableRowSection.TableHeader
            ElseIf (e.Row.Cells(1).Text.Trim() <> "") And (e.Row.Cells(1).Text.Trim() <> "&nbsp;") Then
                e.Row.Cells(4).Text = ""
                e.Row.Cells(5).Text = ""
                e.Row.Cells(6).Text = ""
                e.Row.Cells(7).Text = ""
                e.Row.Cells(8).Text = ""
                e.Row.Cells(9).Text = ""
                e.Row.Cells(10).Text = ""
                e.Row.Cells(1).Font.Bold = True
                e.Row.Cells(1).HorizontalAlign = HorizontalAlign.Left
            End If
        Catch ex As Exception
            Dim objGenFun As New GenFunction
            objGenFun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " _
                + ex.Message + " Exception Path : " + System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Decodes a base64 data URL and uploads it over FTP as a PNG. On success it returns the
    ''' relative path "/PF/&lt;SlNo&gt;/&lt;UniqueId&gt;.png"; on any failure it returns an empty
    ''' string.
    ''' </summary>
    Private Function SaveImage(ByVal SlNo As String, ByVal ImageData As String, ByVal FileName As String, ByVal UniqueId As String) As String
        ' Everything up to the first comma is the data URL prefix and is dropped. Input without a
        ' comma, or with bad base64, throws here before the Try, so the calling handler's catch
        ' logs it.
        Dim dataType As String = ImageData.Substring(0, ImageData.IndexOf(","))
        ImageData = ImageData.Substring(ImageData.IndexOf(",") + 1)
        Dim objGenFun As New GenFunction()
        Dim dt As DataTable
        Dim bytes As Byte() = System.Convert.FromBase64String(ImageData)
        Dim templateFilePath As String
        Try
            Dim ftpPath As String
            Dim ftpUserName As String
            Dim ftpPassword As String
            Dim objSettings As New SettingsBLL()
            Dim defHospSettingsDto As HospitalSettingsDto = New HospitalSettingsDto()
            Dim patFile As PatientFileBLL = New PatientFileBLL()
            defHospSettingsDto = objSettings.GetHospitalSettings()
            dt = patFile.GetScannedFilePath(SlNo)
            ' FTP details come from the scanned-file record for this serial when one exists. The
            ' hospital-wide settings are used when there is no record or its path is empty.
            If dt.Rows.Count > 0 Then
                ftpPath = IIf(IsDBNull(dt.Rows(0)("SFC_FTPPATH")), "", dt.Rows(0)("SFC_FTPPATH"))
                ftpUserName = IIf(IsDBNull(dt.Rows(0)("SFC_FTPPATHUSNAME")), "", dt.Rows(0)("SFC_FTPPATHUSNAME"))
                ftpPassword = IIf(IsDBNull(dt.Rows(0)("SFC_FTPPATHPWD")), "", dt.Rows(0)("SFC_FTPPATHPWD"))
            Else
                ftpPath = defHospSettingsDto.FtpImagePath
                ftpUserName = defHospSettingsDto.FtpUserName
                ftpPassword = defHospSettingsDto.FtpPassword
            End If

            If ftpPath = "" Then
                ftpPath = defHospSettingsDto.FtpImagePath
                ftpUserName = defHospSettingsDto.FtpUserName
                ftpPassword = defHospSettingsDto.FtpPassword
            End If
            ' Both values become folder and file names, so any that fail IsPathSegment stop the
            ' upload with an empty result.
            If Not IsPathSegment(SlNo) OrElse Not IsPathSegment(UniqueId) Then
                Return ""
            End If
            ' Callers pass "PF_" plus the serial as UniqueId, so serial 120 is written to
            ' "/PF/120/PF_120.png" under the FTP root.
            templateFilePath = "/PF/" + SlNo + "/" + UniqueId + ".png"
            ' The serial's folder is created first. If that fails, execution falls through to the
            ' final empty return.
            If objGenFun.FtpCreateFolder(ftpPath, ftpUserName, ftpPassword, "PF/" + SlNo) Then
                If objGenFun.FtpUploadFile(bytes, ftpPath + templateFilePath, ftpUserName, ftpPassword) = True Then
                    Return templateFilePath
                Else
                    Return ""
                End If
            End If
        Catch ex As Exception
            objGenFun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " _
                    + ex.Message + " Exception Path : " + System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        Finally
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' Accepts a value for one path segment only: not empty, no invalid file name characters (which
    ''' include both slashes), no percent sign, and not made up only of dots, so ".." is rejected
    ''' while "120" passes.
    ''' </summary>
    Private Shared Function IsPathSegment(ByVal value As String) As Boolean
        If String.IsNullOrEmpty(value) Then Return False
        If value.IndexOfAny(System.IO.Path.GetInvalidFileNameChars()) >= 0 OrElse value.Contains("%") Then Return False
        Return value.Trim("."c) <> ""
    End Function

    ''' <summary>
    ''' Save-only handler. When hdnIsSignature is "N" it saves nothing; otherwise it runs Save,
    ''' uploads the signature when the flag is "Y", and inserts the feedback.
    ''' </summary>
    Protected Sub btnHiddenSave_ServerClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHiddenSave.ServerClick
        Dim objGenFun As New GenFunction()
        Try
            If hdnIsSignature.Value = "N" Then
                Dim ImgSign As String = "N"
            Else
                ' Session values are read before Save; a missing HoCode makes ToString throw, and
                ' the catch below reports the failure.
                _pfDto.UserCode = Session("UserCode")
                _pfDto.EntryUser = Session("UserCode")
                _pfDto.HoCode = Session("HoCode").ToString()
                If Save() Then
                    If hdnIsSignature.Value = "Y" Then
                        ' The signature is uploaded before the insert, so a failed upload throws
                        ' and no feedback row is inserted.
                        Dim sImgSign As String = SaveImage(hdnFBSlNo.Value, hdnImgEditor.Value, imgConsentSign.Src, "PF_" + hdnFBSlNo.Value)
                        If sImgSign <> "" Then
                        Else
                            Throw New Exception("Failed to Save images in the form.")
                        End If
                    End If
                    _pfBll.InsertFeedBackDetails(_pfDto)
                    Call RunScript("ShowSuccess();$('#btnDialogClose').click();")
                Else
                    ' Save found no positive answers. The grid is rebound from the database so the
                    ' questions show again, and the warning runs on document ready.
                    Call RunScript("ShowError('Warning','Please answer any question.');", True)
                    Call loadGrid()
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            objGenFun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " _
                    + ex.Message + " Exception Path : " + System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            Call RunScript("ShowError('Error','Failed to Save Patient Feedback.');")
        Finally
        End Try
    End Sub
    ''' <summary>
    ''' Same save path as btnHiddenSave but with no "N" check. After the insert it sets hdnType to
    ''' SaveAndPrint and clicks btnPrint on document ready.
    ''' </summary>
    Protected Sub hidbtnSaveandPrint_ServerClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles hidbtnSaveandPrint.ServerClick
        Dim objGenFun As New GenFunction()
        Try
            _pfDto.UserCode = Session("UserCode")
            _pfDto.EntryUser = Session("UserCode")
            _pfDto.HoCode = Session("HoCode").ToString()
            If Save() Then
                If hdnIsSignature.Value = "Y" Then
                    Dim sImgSign As String = SaveImage(hdnFBSlNo.Value, hdnImgEditor.Value, imgConsentSign.Src, "PF_" + hdnFBSlNo.Value)
                    If sImgSign <> "" Then
                    Else
                        Throw New Exception("Failed to Save images in the form.")
                    End If
                End If
                _pfBll.InsertFeedBackDetails(_pfDto)
                hdnType.Value = "SaveAndPrint"
                Call RunScript("$('#btnPrint').click();", True)
            Else
                ' Unlike the save-only handler, this warning is registered without the
                ' document-ready wrapper; the grid is rebound the same way.
                Call RunScript("ShowError('Warning','Please answer any question.');")
                Call loadGrid()
                Exit Sub
            End If
        Catch ex As Exception
            objGenFun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " _
                    + ex.Message + " Exception Path : " + System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            Call RunScript("ShowError('Error','Failed to Save Patient Feedback.');")
        Finally
        End Try
    End Sub

End Class
