Imports System.Net.Http
Imports Squirrel

Module Updater
    Private Const UpdateUrl As String = "https://example.com/updates/SBM/Releases"

    ''' <summary>
    ''' Async Sub, so callers cannot await it, and any failure is swallowed, leaving the running
    ''' version in place.
    ''' </summary>
    Public Async Sub CheckForUpdatesSilently()
        Try
            Using mgr As New UpdateManager(UpdateUrl)



                ' Perform update (download in background and silently apply)
                Dim result As ReleaseEntry = Await mgr.UpdateApp()

                ' If result is not Nothing, a new version was found and installed
                If result IsNot Nothing Then
                    ' Only reached when a newer release was applied.
                    Squirrel.UpdateManager.RestartApp()
                End If


            End Using
        Catch ex As Exception
        End Try
    End Sub
End Module
