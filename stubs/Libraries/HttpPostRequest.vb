' Stand-in for HttpPostRequestLib.Net, an outside library no registry serves: posts form fields and returns the answer.
Namespace HttpPostRequestLib.Net

    Public Class HTTPPostRequest
        Private ReadOnly url As String
        Public ReadOnly Post As New Collections.Specialized.NameValueCollection
        Public Event SubmitComplete(ByVal sender As Object, ByVal e As SubmitEventArgs)

        Public Sub New(ByVal url As String)
            Me.url = url
        End Sub

        ''' <summary>Posts the fields form-encoded and returns the answer; throws when the request fails.</summary>
        Public Function Submit() As String
            Using client As New System.Net.WebClient
                Return Text.Encoding.UTF8.GetString(client.UploadValues(url, "POST", Post))
            End Using
        End Function

        ''' <summary>Submits on a background thread, then raises SubmitComplete with the answer; a failed request raises nothing.</summary>
        Public Sub SubmitASync()
            Dim worker As New Threading.Thread(
                Sub()
                    Dim result As String
                    Try
                        result = Submit()
                    Catch ex As Exception
                        Return
                    End Try
                    RaiseEvent SubmitComplete(Me, New SubmitEventArgs With {.Result = result})
                End Sub)
            worker.IsBackground = True
            worker.Start()
        End Sub
    End Class

    Public Class SubmitEventArgs
        Inherits EventArgs
        Public Property Result As String
    End Class

End Namespace
