Imports System.IO
Imports System.Net
Imports System.Text

Public Class vbCURL

    ''' <summary>
    ''' Filled by AddParam and emptied by Init.
    ''' </summary>
    Private Params As New ArrayList()
    Public Url As String = ""
    Public ContentType As String = "multipart/form-data"
    Public Method As String = "POST"

    Public Boundary As String = ""
    ''' <summary>
    ''' Milliseconds, as HttpWebRequest.Timeout expects; 30000 is 30 seconds.
    ''' </summary>
    Public Timeout As Integer = 30000

    ''' <summary>
    ''' Request body built by GenerateContent and read from the start by Execute.
    ''' </summary>
    Public Content As New MemoryStream()
    Public ResponseContent As String = ""

    Public DetectProxy As Boolean = False

    Private Request As HttpWebRequest = Nothing


    ''' <summary>
    ''' Only stores the settings; no request exists until Init is called.
    ''' </summary>
    Public Sub New(ByVal url As String, ByVal detect As Boolean)
        Try
            Me.Url = url
            Me.DetectProxy = detect
        Catch er As Exception
            ExceptToLog(er, "vbCURL", "New", "")
        End Try
    End Sub

    Public Function GetProxyServerName() As String
        Dim Proxy As New WebProxy
        Try
            'Si un navigateur est configuré pour fonctionner avec un proxy alors cette fonction
            'retourne l'adresse du serveur proxy : 203.0.113.33 par ex.
            Return WebProxy.GetDefaultProxy.Address.Host
        Catch
            ' Any exception, such as a default proxy with no address, returns an empty string,
            ' which Init treats as no proxy.
            Return ""
        End Try
    End Function

    Public Function GetProxyServerPort() As String
        Dim Proxy As New WebProxy
        Try
            'Si le navigateur en cours d'utilisation s'appuie sur un serveur proxy alors
            'cette fonction retourne le numéro du port utilisé par le serveur proxy : 3128 par ex.
            Return CType(WebProxy.GetDefaultProxy.Address.Port, String)
        Catch
            Return ""
        End Try
    End Function

    Public Sub Init()
        Try
            ' Aborts a request left over from an earlier Init that was never executed, so a new
            ' one can replace it.
            If (Not IsNothing(Request)) Then
                Request.Abort()
                Request = Nothing
            End If

            ' Clearing here means parameters added before Init are lost.
            Params.Clear()

            Request = HttpWebRequest.Create(Url)

            ' Copies the system default proxy into an explicit WebProxy; if no name is found, the
            ' request keeps its default proxy setting.
            If (DetectProxy) Then
                Dim ProxyName As String = GetProxyServerName()
                If (ProxyName <> "") Then
                    Dim MyProxy As New System.Net.WebProxy
                    MyProxy.Address = New Uri(("http://" + ProxyName + ":" + GetProxyServerPort()))
                    Request.Proxy = MyProxy
                End If

            End If

            Request.AllowAutoRedirect = True
            Request.MaximumAutomaticRedirections = 50

            Request.Timeout = Timeout
            Request.Method = Method

            ' Built from the current tick count in hex, so each request gets a new boundary.
            Boundary = "----------------------------" & DateTime.Now.Ticks.ToString("x")
            Request.ContentType = ContentType + "; boundary=" + Boundary

        Catch ex As Exception
            ExceptToLog(ex, "vbCURL", "Init", "")
        End Try
    End Sub

    ''' <summary>
    ''' Swaps in a new empty stream so bytes from an earlier body are never sent again.
    ''' </summary>
    Private Sub ResetContent()
        Try
            If (Not IsNothing(Content)) Then
                Content = Nothing
            End If
            Content = New MemoryStream()
        Catch er As Exception
            ExceptToLog(er, "vbCURL", "ResetContent", "")
        End Try
    End Sub


    Private Function GenerateContent() As Integer

        Dim buf As Byte()
        Dim buff As Byte()
        Dim bufData As Byte()

        Dim fileStream As FileStream
        Dim pFile As String
        Dim containedi As Integer = 0
        Dim size As Integer = 0
        Dim tmpStr As String = ""
        Dim HttpParamElement As HttpParam
        Dim tmp As String = ""


        Try
            ResetContent()

            buf = Encoding.ASCII.GetBytes(ControlChars.CrLf & "--" & Boundary & ControlChars.CrLf)
            buff = Encoding.ASCII.GetBytes("")

            ' Each field part begins with its own line break and boundary, so a value ends where
            ' the next part's leading CRLF starts.
            Dim FormData As String = ControlChars.CrLf & "--" & Boundary & ControlChars.CrLf & "Content-Disposition: form-data; name=""{0}"";" & ControlChars.CrLf & ControlChars.CrLf & "{1}"

            ' Sorting uses HttpParam's own comparison, so text fields are written in that order
            ' rather than the order AddParam saw them.
            Params.Sort()
            For Each HttpParamElement In Params
                Select Case HttpParamElement.Type
                    Case 0
                        tmp = String.Format(FormData, HttpParamElement.Key.ToString(), HttpParamElement.Value.ToString())
                        buff = Encoding.UTF8.GetBytes(tmp)

                        Content.Write(buff, 0, buff.Length)
                End Select
            Next


            ' This boundary ends the last text field and opens the first file part; with no files
            ' it becomes the closing boundary.
            Content.Write(buf, 0, buf.Length)

            tmpStr = "Content-Disposition: form-data; name=""{0}""; filename=""{1}""" & ControlChars.CrLf & _
               "Content-Type: application/octet-stream" & ControlChars.CrLf & ControlChars.CrLf

            containedi = 0

            For Each HttpParamElement In Params

                Select Case HttpParamElement.Type
                    Case 9
                        pFile = (HttpParamElement.Value.ToString())

                        ' Paths that do not exist are skipped without any error.
                        If IO.File.Exists(pFile) Then
                            tmp = String.Format(tmpStr, "file" + containedi.ToString(), pFile)
                            buff = Encoding.UTF8.GetBytes(tmp)
                            Content.Write(buff, 0, buff.Length)


                            fileStream = New FileStream(HttpParamElement.Value.ToString(), FileMode.Open, FileAccess.Read)
                            ' An upper bound of 1024 gives a 1025-byte buffer; the loop copies
                            ' chunks until Read returns 0 at end of file.
                            bufData = New Byte(1024) {}

                            size = fileStream.Read(bufData, 0, bufData.Length)
                            While size > 0
                                Content.Write(bufData, 0, size)
                                size = fileStream.Read(bufData, 0, bufData.Length)
                            End While

                            ' Each file is followed by a boundary line, which also starts the next
                            ' file part.
                            Content.Write(buf, 0, buf.Length)

                            fileStream.Close()

                        End If
                End Select

            Next

            ' The last boundary closes the body: "--" takes the place of its line break.
            Content.SetLength(Content.Length - 2)
            ' Worked case: a body ending in "--B" CRLF is cut to "--B" and becomes "--B--" CRLF.
            buff = Encoding.ASCII.GetBytes("--" & ControlChars.CrLf)
            Content.Write(buff, 0, buff.Length)

            Content.Position = 0
            DebugMemStream(Content)
            Return Content.Length

        Catch ex As Exception
            ExceptToLog(ex, "vbCURL", "GenerateContent", "")
        End Try
        ' Any failure above yields 0, which Execute then sends as the Content-Length.
        Return 0
    End Function

    Public Sub Execute()
        Try
            If (Not IsNothing(Request)) Then
                ' ContentLength must be set before GetRequestStream, so the body is generated
                ' first.
                Request.ContentLength = (GenerateContent())
                Dim MyStream As Stream = Request.GetRequestStream()
                Dim Buffer(Content.Length) As Byte
                Content.Read(Buffer, 0, Content.Length)
                MyStream.Write(Buffer, 0, Content.Length)
                ' Closing the request stream completes the body before GetResponse asks for the
                ' reply.
                MyStream.Close()

                Dim response As WebResponse = Request.GetResponse()
                Dim responseStream As Stream = response.GetResponseStream()
                Dim responseStreamReader As New StreamReader(responseStream)
                ResetContent()
                ' If anything above throws, including GetResponse on an HTTP error status,
                ' ResponseContent keeps its previous value.
                ResponseContent = responseStreamReader.ReadToEnd()
                response.Close()

                ' Clearing Request makes a second Execute do nothing until Init creates a new
                ' request.
                Request = Nothing
                response = Nothing
            End If
        Catch ex As Exception
            ExceptToLog(ex, "vbCURL", "Execute", "")
        End Try
    End Sub

    ''' <summary>
    ''' Type 0 sends the value as a text field and type 9 treats it as a file path; GenerateContent
    ''' ignores other types.
    ''' </summary>
    Public Sub AddParam(ByVal key As String, ByVal value As Object, ByVal type As Integer)
        Try
            Params.Add(New HttpParam(key, value, type))
        Catch ex As Exception
            ExceptToLog(ex, "vbCURL", "AddParam", "key: " & key)
        End Try
    End Sub

    Public Function ParamCount() As Integer
        Dim ret As Integer = 0
        Try
            ret = Params.Count
        Catch ex As Exception
            ExceptToLog(ex, "vbCURL", "ParamCount", "")
        End Try
        Return ret
    End Function

End Class
