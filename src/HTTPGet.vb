' Sends one HTTP GET or POST request and returns the response body as text. Send takes the verb
' from the enum name and defaults the content type for form posts. It writes any body, then reads
' the response. When the server answers with an error, that error's body is rethrown as the
' message of a general Exception.
Imports System.IO
Imports Microsoft.VisualBasic
Imports System.Net
Imports System.Text

Public Class HTTPGet
    Public Enum HTTPMethod As Short
        HTTP_GET = 0
        HTTP_POST = 1
    End Enum

    Public Shared Function Send(ByVal URL As String, Optional ByVal PostData As String = "", Optional ByVal Method As HTTPMethod = HTTPGet.HTTPMethod.HTTP_GET, Optional ByVal ContentType As String = "")
        Dim HTTPReq As HttpWebRequest = WebRequest.Create(URL)
        Dim HTTPResp As HttpWebResponse
        Dim Reader As StreamReader
        Dim Writer As StreamWriter
        Dim ResponseText As String
        Writer = Nothing
        Reader = Nothing

        ' The verb is the enum member name after its five-character prefix, so HTTP_POST sends
        ' "POST"; renaming the members changes the verb.
        HTTPReq.Method = Method.ToString.Substring(5)

        If Method = HTTPMethod.HTTP_POST AndAlso PostData <> "" AndAlso ContentType = "" Then
            ContentType = "application/x-www-form-urlencoded"
        End If

        If ContentType <> "" Then
            HTTPReq.ContentType = ContentType
            ' The length counts PostData as UTF-8 bytes, which matches the default encoding
            ' StreamWriter writes below.
            HTTPReq.ContentLength = Encoding.UTF8.GetByteCount(PostData)
        End If

        If Method = HTTPMethod.HTTP_POST Then
            Try
                Writer = New StreamWriter(HTTPReq.GetRequestStream)
                Writer.Write(PostData)
            Catch ex As Exception
                Throw ex
            Finally
                If Writer IsNot Nothing Then
                    Writer.Close()
                End If
            End Try
        End If

        Try
            HTTPResp = HTTPReq.GetResponse
            Reader = New StreamReader(HTTPResp.GetResponseStream)
            ResponseText = Reader.ReadToEnd

        Catch wex As WebException
            ' If no response arrived, such as on a connection failure, the original WebException
            ' propagates unchanged.
            If wex.Response Is Nothing Then
                Throw
            End If
            Reader = New StreamReader(wex.Response.GetResponseStream)
            ResponseText = Reader.ReadToEnd
            Throw New Exception(ResponseText)
        Finally
            If Reader IsNot Nothing Then
                Reader.Close()
            End If
        End Try

        Return ResponseText
    End Function
End Class
