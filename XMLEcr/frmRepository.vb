Imports System.Net
Imports System.Net.Http

Public Class frmRepository


    Private Url As String = "https://test-crr.mf.gov.pl/crr-ext-rest-services/public/command/"
    Private CmdIdentifier As String = "ZAS"
    Private DeviceId As String = "1801001501"
    ''' <summary>
    ''' Taken once when the form is built, in round-trip ISO 8601 UTC format, so every request from
    ''' this instance carries the same timestamp.
    ''' </summary>
    Private dt As String = DateTime.UtcNow.ToString("o")
    Private ProducerGet As String = ""

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Gives Url + "ZAS.1801001501.<timestamp>/statuses", with command, device and time joined
        ' by dots.
        ProducerGet = String.Format("{0}{1}.{2}.{3}/statuses", Url, CmdIdentifier, DeviceId, dt)
        ' Runs during construction, so the form only appears after the request ends.
        SendData(ProducerGet)

    End Sub

    Private Function SendData(url As String) As Boolean
        ' This sets TLS 1.2 for the whole process and must run before the request is sent.
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Dim client As HttpClient = New HttpClient()
        ' .Result blocks the calling thread until the response arrives. An unreachable service
        ' gives False, as a refused request does.
        Dim AwaitResult As HttpResponseMessage
        Try
            AwaitResult = client.GetAsync(New Uri(url)).Result
        Catch ex As AggregateException
            Return False
        End Try

        If AwaitResult.IsSuccessStatusCode Then
            Dim responseString As String = AwaitResult.Content.ReadAsStringAsync().Result
            Return True
        Else

            Return False
        End If

    End Function


End Class
