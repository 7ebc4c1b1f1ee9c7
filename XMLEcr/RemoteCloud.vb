Imports System.Net.Http
Imports Newtonsoft.Json
Imports System.Net
Imports System.Net.Security
Imports System.Security.Cryptography.X509Certificates

Public Class RemoteCloud
    ''' <summary>
    ''' Starts empty, and LoadEcrModels fills it in insertion order.
    ''' </summary>
    Public EcrModelsList As New List(Of EcrModels)
    ''' <summary>
    ''' Appends on every call, so calling it twice duplicates each model.
    ''' </summary>
    Public Sub LoadEcrModels()
        EcrModelsList.Add(New EcrModels() With {.ID = 200, .Model = "ONEPLUS_RR", .LET = "DNG"})
        EcrModelsList.Add(New EcrModels() With {.ID = 201, .Model = "AURORA", .LET = "MDC"})
        EcrModelsList.Add(New EcrModels() With {.ID = 202, .Model = "INFOCARINA i57 III", .LET = "DNH"})
        EcrModelsList.Add(New EcrModels() With {.ID = 203, .Model = "MIRKAIII", .LET = "DNK"})
        EcrModelsList.Add(New EcrModels() With {.ID = 204, .Model = "NOVAII", .LET = "DNF"})
        ' The "None" entry has ID 901 and code XXX, set apart from the 200 to 204 range of the
        ' other entries.
        EcrModelsList.Add(New EcrModels() With {.ID = 901, .Model = "None", .LET = "XXX"})
    End Sub
    Public Function SyncLogin(up As UserPassword) As HttpResponseMessage

        ' This protocol setting applies to the whole process, not only this request.
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Using client As HttpClient = New HttpClient()
            client.Timeout = TimeSpan.FromSeconds(30)

            ' Json.NET with default settings writes each public property of up as a JSON key.
            Dim json = JsonConvert.SerializeObject(up)
            Dim c As HttpContent = New StringContent(json)
            c.Headers.ContentType = New Headers.MediaTypeWithQualityHeaderValue("application/json")
            Dim hrm As HttpResponseMessage
            Try
                ' Blocks the calling thread until the reply arrives or 30 seconds pass.
                hrm = client.PostAsync(My.Settings.CloudLoginUrl, c).Result
                ' A failing status code does not throw, so hrm comes back whatever its status and
                ' the caller must check it.
                Return hrm
            Catch ex As Exception
                ' If PostAsync fails, including a timeout that surfaces as an exception from
                ' .Result, hrm was never assigned and this returns Nothing.
                Return hrm
            End Try

        End Using
    End Function
    '-- Get Devices
    Public Function SyncGetDevices(dealerSessionId As String) As List(Of String)
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Using client As HttpClient = New HttpClient()
            client.Timeout = TimeSpan.FromSeconds(30)

            ' The body is the session id followed by a single "|", sent as plain text.
            Dim c As HttpContent = New StringContent($"{dealerSessionId}|")
            c.Headers.ContentType = New Headers.MediaTypeWithQualityHeaderValue("text/plain")

            Try
                Dim hrm As HttpResponseMessage = client.PostAsync(My.Settings.CloudDevicesUrl, c).Result

                If hrm.IsSuccessStatusCode Then
                    Dim result = hrm.Content.ReadAsStringAsync().Result

                    ' A reply starting with "00" counts as success, and the status field stays in
                    ' the result. For example, "00|A|B" gives {"00", "A", "B"}, and a trailing "|"
                    ' adds an empty last item.
                    If result.StartsWith("00") Then
                        Return result.Split("|").ToList()
                    Else
                        Return New List(Of String)()
                    End If
                Else
                    Return New List(Of String)()
                End If

            Catch ex As Exception
                ' Network errors, timeouts, non-success statuses and replies not starting with
                ' "00" all yield an empty list, so callers cannot tell a failure from having no
                ' devices.
                Return New List(Of String)()
            End Try

        End Using
    End Function
End Class
