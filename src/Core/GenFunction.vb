Imports System.Configuration
Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Web.Hosting

Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>
    ''' Functions shared by the pages: the session check, the error log, dates and FTP.
    ''' </summary>
    Public Class GenFunction

        ''' <summary>Sends a request without a signed-in user to the sign-in page, which returns to it.</summary>
        Public Sub CheckSession()
            Dim context As HttpContext = HttpContext.Current
            If context.Session("UserCode") Is Nothing Then
                context.Response.Redirect(VirtualPathUtility.ToAbsolute(ConfigurationManager.AppSettings("LoginPage")) _
                    + "?ReturnUrl=" + HttpUtility.UrlEncode(context.Request.RawUrl), True)
            End If
        End Sub

        ''' <summary>Appends the message and the exception to the error log file set in web.config.</summary>
        Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, ByVal source As String, ByVal details As String)
            Dim logFile As String = HostingEnvironment.MapPath(ConfigurationManager.AppSettings("ErrorLogFile"))
            Directory.CreateDirectory(Path.GetDirectoryName(logFile))
            File.AppendAllText(logFile, Date.Now.ToString("yyyy-MM-dd HH:mm:ss") + " " + message + " " + source + " " + details _
                + Environment.NewLine + If(ex Is Nothing, "", ex.ToString() + Environment.NewLine))
        End Sub

        ''' <summary>Parses the text in exactly the given format; False when it does not fit.</summary>
        Public Function ConvertToDate(ByVal text As String, ByRef result As Date, ByVal format As String) As Boolean
            Return Date.TryParseExact(text, format, CultureInfo.InvariantCulture, DateTimeStyles.None, result)
        End Function

        ''' <summary>Creates each folder of the path under the FTP root; a folder that exists is fine.</summary>
        Public Function FtpCreateFolder(ByVal ftpPath As String, ByVal userName As String, ByVal password As String, ByVal folder As String) As Boolean
            Dim url As String = ftpPath.TrimEnd("/"c)
            For Each segment As String In folder.Split(New Char() {"/"c}, StringSplitOptions.RemoveEmptyEntries)
                url = url + "/" + segment
                Try
                    Dim request As FtpWebRequest = CreateFtpRequest(url, userName, password, WebRequestMethods.Ftp.MakeDirectory)
                    request.GetResponse().Close()
                Catch ex As WebException
                    Dim response As FtpWebResponse = TryCast(ex.Response, FtpWebResponse)
                    If response Is Nothing OrElse response.StatusCode <> FtpStatusCode.ActionNotTakenFileUnavailable Then
                        AddToLogFile("FTP folder " + url + " : " + ex.Message, ex, "", "")
                        Return False
                    End If
                End Try
            Next
            Return True
        End Function

        ''' <summary>Uploads the bytes to the FTP URL; True on success.</summary>
        Public Function FtpUploadFile(ByVal bytes As Byte(), ByVal url As String, ByVal userName As String, ByVal password As String) As Boolean
            Try
                Dim request As FtpWebRequest = CreateFtpRequest(url, userName, password, WebRequestMethods.Ftp.UploadFile)
                Using stream As Stream = request.GetRequestStream()
                    stream.Write(bytes, 0, bytes.Length)
                End Using
                request.GetResponse().Close()
                Return True
            Catch ex As Exception
                AddToLogFile("FTP upload " + url + " : " + ex.Message, ex, "", "")
                Return False
            End Try
        End Function

        Private Shared Function CreateFtpRequest(ByVal url As String, ByVal userName As String, ByVal password As String, ByVal method As String) As FtpWebRequest
            Dim request As FtpWebRequest = CType(WebRequest.Create(url), FtpWebRequest)
            request.Method = method
            request.Credentials = New NetworkCredential(userName, password)
            Return request
        End Function

    End Class

End Namespace
