Imports System.IO
Imports System.Net
Imports System.Text

Module SystemUtils

    ''' <summary>
    ''' Only the volume serial output is read by this module; the name buffers are sized 256 to
    ''' match the sizes passed.
    ''' </summary>
    Private Declare Function GetVolumeInformation Lib "kernel32.dll" Alias _
    "GetVolumeInformation" (ByVal PathName As String, _
    ByVal VolumeNameBuffer As StringBuilder, _
    ByVal VolumeNameSize As Integer, _
    ByRef VolumeSerialNumber As UInteger, _
    ByRef MaximumComponentLength As Integer, _
    ByRef FileSystemFlags As Integer, _
    ByVal FileSystemNameBuffer As StringBuilder, _
    ByVal FileSystemNameSize As Integer) As Boolean

    ''' <summary>
    ''' The call's Boolean result is not checked, so on failure volserno keeps its initial zero and
    ''' "0" is returned.
    ''' </summary>
    Function GetVolumeSerial(ByVal driveLetter As String) As String
        Dim volserno As UInteger = Nothing
        Dim MaxCompLen As Integer = Nothing
        Dim sysflags As Integer = Nothing
        Dim R As Boolean

        R = GetVolumeInformation(driveLetter & ":\\", New StringBuilder(256), _
                256, volserno, MaxCompLen, sysflags, New StringBuilder(256), 256)

        ' Widening to Int64 keeps the value unsigned. Hex$ adds no leading zeros, so serial
        ' &H00AB12CD gives "AB12CD".
        Return Hex$(Convert.ToInt64(volserno))
    End Function


    ''' <summary>
    ''' Returns the response body, or "" when every attempt fails or any non-web exception occurs.
    ''' </summary>
    Function GetPage(ByVal webAddress As String, Optional ByVal proxyUrl As String = "", Optional ByVal TIMEOUT As Integer = 30000, _
                                Optional ByVal postData As String = "") As String
        Dim contor As Integer = 0
        Try
            ' Each WebException counts as one attempt, allowing up to three tries.
            Do While contor < 3
                Try
                    Dim httpRequest As System.Net.HttpWebRequest
                    httpRequest = HttpWebRequest.Create(webAddress)
                    httpRequest.KeepAlive = False
                    httpRequest.Timeout = TIMEOUT
                    If proxyUrl = "" Then
                        ' An empty WebProxy sends the request directly instead of using the system
                        ' proxy.
                        httpRequest.Proxy = New WebProxy() 'No Proxy
                    Else
                        ' True bypasses the proxy for local addresses.
                        httpRequest.Proxy = New WebProxy(proxyUrl, True)
                    End If
                    httpRequest.AllowAutoRedirect = True
                    httpRequest.ProtocolVersion = System.Net.HttpVersion.Version10
                    httpRequest.UserAgent = "Mozilla/4.0 (compatible; MSIE 7.0; Win32)"

                    If postData <> "" Then
                        httpRequest.Method = "POST"
                        httpRequest.ContentType = "application/x-www-form-urlencoded"
                        ' The extra 2 covers the CRLF that WriteLine appends. The count is in
                        ' characters, so it matches the byte length only for single-byte text.
                        httpRequest.ContentLength = postData.Length + 2
                        Dim stOut As StreamWriter = New StreamWriter(httpRequest.GetRequestStream())
                        stOut.WriteLine(postData)
                        stOut.Close()

                    End If

                    Dim httpResponse As System.Net.WebResponse = httpRequest.GetResponse()
                    contor = 0
                    Return New StreamReader(httpResponse.GetResponseStream()).ReadToEnd()

                Catch errH As WebException
                    contor += 1
                    ' These two messages are matched by exact English text and stop retrying at
                    ' once. Other failures, such as HTTP error statuses, retry.
                    Select Case errH.Message
                        Case "Unable to connect to the remote server"
                            contor = 3
                        Case "The operation has timed out"
                            contor = 3
                    End Select
                End Try
            Loop
        Catch ex As Exception
        End Try
        Return ""
    End Function
End Module
