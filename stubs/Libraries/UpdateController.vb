' Plain stand-in for updateSystemDotNet, the update service: it asks updateUrl for the newest version (plain text)
' and tells whether it is newer than the running one. It never downloads or installs.
Namespace updateSystemDotNet

    Public Class updateController
        Inherits ComponentModel.Component

        Public Property applicationLocation As String
        Public Property autoCloseHostApplication As Boolean
        Public Property projectId As String
        Public Property proxyPassword As String
        Public Property proxyUrl As String
        Public Property proxyUsername As String
        Public Property publicKey As String
        Public Property releaseFilter As New ReleaseFilterSettings
        Public Property releaseInfo As New ReleaseInfoSettings
        Public Property requestElevation As Boolean
        Public Property restartApplication As Boolean
        Public Property updateUrl As String

        Public Event checkForUpdatesCompleted(ByVal sender As Object, ByVal e As appEventArgs.checkForUpdatesCompletedEventArgs)

        ''' <summary>The newest version that updateUrl names; throws when it can't be read.</summary>
        Private Function NewestVersion() As Version
            ' Reads updateUrl as one plain version string and uses none of projectId, publicKey,
            ' the proxy settings or the release filter, all of which updateSystemDotNet uses when
            ' it checks.
            Dim request As Net.WebRequest = Net.WebRequest.Create(updateUrl)
            request.Timeout = 10000
            Using response As Net.WebResponse = request.GetResponse(), reader As New IO.StreamReader(response.GetResponseStream())
                Return New Version(reader.ReadToEnd().Trim())
            End Using
        End Function

        Private Function IsNewer(ByVal version As Version) As Boolean
            Return version > Reflection.Assembly.GetEntryAssembly().GetName().Version
        End Function

        ''' <summary>Checks on a background thread and raises checkForUpdatesCompleted on the caller's thread.</summary>
        Public Sub checkForUpdatesAsync()
            Dim context As Threading.SynchronizationContext = If(Threading.SynchronizationContext.Current, New Threading.SynchronizationContext)
            Dim worker As New Threading.Thread(
                Sub()
                    Dim result As Boolean
                    Try
                        result = IsNewer(NewestVersion())
                    Catch ex As Exception
                        result = False
                    End Try
                    context.Post(Sub() RaiseEvent checkForUpdatesCompleted(Me, New appEventArgs.checkForUpdatesCompletedEventArgs With {.Result = result}), Nothing)
                End Sub)
            worker.IsBackground = True
            worker.Start()
        End Sub

        ''' <summary>Checks and tells the result in a message box.</summary>
        Public Sub updateInteractive()
            Try
                Dim newest As Version = NewestVersion()
                If IsNewer(newest) Then
                    MessageBox.Show("Eine neue Version (" & newest.ToString() & ") ist verfügbar.", "Updates", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBox.Show("Es ist keine neue Version verfügbar.", "Updates", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Catch ex As Exception
                MessageBox.Show("Die Suche nach Updates ist fehlgeschlagen.", "Updates", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End Sub
    End Class

    Public Class ReleaseFilterSettings
        Public Property checkForAlpha As Boolean
        Public Property checkForBeta As Boolean
        Public Property checkForFinal As Boolean
    End Class

    Public Class ReleaseInfoSettings
        Public Property Version As String
    End Class

    Namespace appEventArgs
        Public Class checkForUpdatesCompletedEventArgs
            Inherits EventArgs
            Public Property Result As Boolean
        End Class
    End Namespace

End Namespace
