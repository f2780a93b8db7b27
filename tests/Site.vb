Imports System.Net
Imports System.Net.Http
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Xml.Linq
Imports Npgsql

' The tests share the site's database and FTP folder: one after another.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the running site over HTTP as a browser does, and reads what it stored.
''' </summary>
Friend Module Site

    Friend Const FbDate As String = "15/12/2026"
    Private ReadOnly SiteDir As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "site"))
    Friend ReadOnly FtpDir As String = Path.GetFullPath(Path.Combine(SiteDir, "..", "build", "ftp"))
    Friend ReadOnly LogFile As String = Path.Combine(SiteDir, "App_Data", "ErrorLog.txt")
    Private ReadOnly ConnectionString As String = XDocument.Load(Path.Combine(SiteDir, "web.config")).Descendants("add") _
        .First(Function(e) CStr(e.Attribute("name")) = "Mediware").Attribute("connectionString").Value

    ''' <summary>A browser session, signed in through the sign-in stand-in unless userCode is empty.</summary>
    Friend Function SignIn(ByVal userCode As String, Optional ByVal hoCode As String = "HO1") As HttpClient
        Dim client As New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer(), .AllowAutoRedirect = False})
        client.BaseAddress = New Uri("http://127.0.0.1:8080")
        If userCode <> "" Then
            Assert.Equal(HttpStatusCode.Found, client.GetAsync("/Login.aspx?UserCode=" + userCode + "&HoCode=" + hoCode).Result.StatusCode)
        End If
        Return client
    End Function

    Friend Function PageUrl(ByVal ptNo As String, ByVal ipNo As String, ByVal formSlNo As String, ByVal fbSlNo As String) As String
        Return "/PF/FeedBackEntryBypatient.aspx?pt_no=" + Uri.EscapeDataString(ptNo) + "&ipNo=" + Uri.EscapeDataString(ipNo) _
            + "&formSlNo=" + formSlNo + "&fbSlNo=" + Uri.EscapeDataString(fbSlNo) + "&fbDate=" + Uri.EscapeDataString(FbDate)
    End Function

    Friend Function GetPage(ByVal client As HttpClient, ByVal url As String) As String
        Dim response As HttpResponseMessage = client.GetAsync(url).Result
        Assert.Equal(HttpStatusCode.OK, response.StatusCode)
        Return response.Content.ReadAsStringAsync().Result
    End Function

    ''' <summary>Posts the page back as its form does: its hidden fields, the event target and the given fields.</summary>
    Friend Function PostBack(ByVal client As HttpClient, ByVal url As String, ByVal html As String, ByVal eventTarget As String,
                             ByVal ParamArray fields() As String) As String
        Dim form As New Dictionary(Of String, String)
        For Each input As Match In Regex.Matches(html, "<input[^>]*type=""hidden""[^>]*>")
            form(Attribute(input.Value, "name")) = Attribute(input.Value, "value")
        Next
        form("__EVENTTARGET") = eventTarget
        For i As Integer = 0 To fields.Length - 1 Step 2
            form(fields(i)) = fields(i + 1)
        Next
        Dim body As String = String.Join("&", form.Select(Function(f) WebUtility.UrlEncode(f.Key) + "=" + WebUtility.UrlEncode(f.Value)))
        Dim response As HttpResponseMessage = client.PostAsync(url, New StringContent(body, Encoding.UTF8, "application/x-www-form-urlencoded")).Result
        Assert.Equal(HttpStatusCode.OK, response.StatusCode)
        Return response.Content.ReadAsStringAsync().Result
    End Function

    ''' <summary>The posted name of a rating checkbox; row counts the grid's rows from 0, heading rows included.</summary>
    Friend Function Rating(ByVal row As Integer, ByVal value As Integer) As String
        Return "grdOptions$ctl" + (row + 2).ToString("00") + "$chk" + value.ToString()
    End Function

    ''' <summary>The value of the input with that id, "" when it has none.</summary>
    Friend Function FieldValue(ByVal html As String, ByVal id As String) As String
        Dim input As Match = Regex.Match(html, "<input[^>]*\bid=""" + id + """[^>]*>")
        Assert.True(input.Success, id + " is not on the page")
        Return Attribute(input.Value, "value")
    End Function

    Private Function Attribute(ByVal tag As String, ByVal name As String) As String
        Return WebUtility.HtmlDecode(Regex.Match(tag, "\b" + name + "=""([^""]*)""").Groups(1).Value)
    End Function

    Friend Function Scalar(ByVal sql As String, ByVal ParamArray values() As Object) As Object
        Using connection As New NpgsqlConnection(ConnectionString)
            connection.Open()
            Using command As New NpgsqlCommand(sql, connection)
                For i As Integer = 0 To values.Length - 1
                    command.Parameters.AddWithValue("p" + i.ToString(), values(i))
                Next
                Return command.ExecuteScalar()
            End Using
        End Using
    End Function

    Friend Function NewId() As String
        Return "T" + Guid.NewGuid().ToString("N").Substring(0, 12).ToUpperInvariant()
    End Function

    ''' <summary>An open feedback header of its own for a test.</summary>
    Friend Function NewFeedBack(Optional ByVal closed As String = "N", Optional ByVal canceled As String = "N") As String
        Dim slNo As String = NewId()
        Scalar("INSERT INTO PF_FEEDBACK (PFB_SLNO, PFB_CLOSED, PFB_CANCELED) VALUES (@p0, @p1, @p2)", slNo, closed, canceled)
        Return slNo
    End Function

    ''' <summary>A patient of its own, in the house on the feedback date when ipNo is given, else on a visit.</summary>
    Friend Function NewPatient(ByVal sex As String, ByVal years As Integer, ByVal months As Integer, ByVal days As Integer, ByVal inpatient As Boolean) As String
        Dim ptNo As String = NewId()
        Scalar("INSERT INTO PATIENT VALUES (@p0, 'TEST PATIENT', @p1, @p2, @p3, @p4)", ptNo, sex, years, months, days)
        If inpatient Then
            Scalar("INSERT INTO IPADMISS VALUES ('I' || @p0, @p0, 1, DATE '2026-12-01', NULL, 'B-1', 'WARD')", ptNo)
        Else
            Scalar("INSERT INTO VISITDETL SELECT COALESCE(MAX(VSN_SLNO), 0) + 1, @p0, 1, 1, DATE '2026-12-15', 'NEXT OF KIN' FROM VISITDETL", ptNo)
        End If
        Return ptNo
    End Function

    Friend Function DetailCount(ByVal slNo As String) As Long
        Return CLng(Scalar("SELECT COUNT(*) FROM PF_FEEDBACKDETL WHERE PFB_SLNO = @p0", slNo))
    End Function

    ''' <summary>Runs the test with the ranks changed by the SQL, then puts the ranks back.</summary>
    Friend Sub WithRanks(ByVal changeSql As String, ByVal test As Action)
        Scalar("CREATE TABLE PF_RANK_SAVED AS SELECT * FROM PF_RANK; " + changeSql)
        Try
            test()
        Finally
            Scalar("DELETE FROM PF_RANK; INSERT INTO PF_RANK SELECT * FROM PF_RANK_SAVED; DROP TABLE PF_RANK_SAVED")
        End Try
    End Sub

End Module
