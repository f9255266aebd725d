' Standalone updater entry point that replaces an application's files from a zip archive and
' relaunches it. Arguments are the zip path, target folder and executable file name, in that
' order. It stops running instances, backs up top-level files into a timestamped subfolder,
' extracts archive entries that resolve inside the target folder, then starts the executable.
' Unhandled failures are shown in a message box.
Imports System.IO
Imports System.IO.Compression

Module UpdaterMain
    Public Sub Main(args As String())
        Try
            If args.Length < 3 Then
                MsgBox("Invalid updater arguments.", MsgBoxStyle.Critical, "Updater")
                Exit Sub
            End If

            Dim zipPath As String = args(0)
            ' Trailing backslashes are dropped, so C:\App\ becomes C:\App before paths are
            ' combined.
            Dim targetFolder As String = args(1).TrimEnd("\"c)
            Dim exeName As String = args(2)
            ' Process names carry no extension, so App.exe is matched as App.
            Dim exeProcessName As String = Path.GetFileNameWithoutExtension(exeName)

            ' === Kill all related processes ===
            For Each proc As Process In Process.GetProcessesByName(exeProcessName)
                Try
                    proc.Kill()
                    ' Waits up to five seconds so file locks are released before overwriting; kill
                    ' failures are ignored.
                    proc.WaitForExit(5000)
                Catch
                End Try
            Next

            ' === Backup current version ===
            If Not Directory.Exists(targetFolder) Then
                Directory.CreateDirectory(targetFolder)
            End If

            Dim backupFolder As String = Path.Combine(targetFolder, "backup_" & DateTime.Now.ToString("yyyyMMdd_HHmmss"))
            Directory.CreateDirectory(backupFolder)
            ' Only top-level files are copied; subfolders are not backed up.
            For Each filePath As String In Directory.GetFiles(targetFolder, "*", SearchOption.TopDirectoryOnly)
                Dim backupDest As String = Path.Combine(backupFolder, Path.GetFileName(filePath))
                Try
                    File.Copy(filePath, backupDest, True)
                Catch
                End Try
            Next

            ' === Extract new version ===
            Dim baseFullPath As String = Path.GetFullPath(targetFolder)
            ' The trailing separator makes the prefix check reject sibling folders, e.g. C:\AppOld
            ' when the target is C:\App.
            If Not baseFullPath.EndsWith(Path.DirectorySeparatorChar.ToString()) Then
                baseFullPath &= Path.DirectorySeparatorChar
            End If
            Using archive As ZipArchive = ZipFile.OpenRead(zipPath)
                For Each entry As ZipArchiveEntry In archive.Entries
                    Dim fullDestPath As String = Path.GetFullPath(Path.Combine(targetFolder, entry.FullName))
                    ' Entries resolving outside the target folder, such as through ..\ segments,
                    ' are skipped.
                    If Not fullDestPath.StartsWith(baseFullPath, StringComparison.OrdinalIgnoreCase) Then
                        Continue For
                    End If
                    Dim dirName As String = Path.GetDirectoryName(fullDestPath)
                    If Not Directory.Exists(dirName) Then
                        Directory.CreateDirectory(dirName)
                    End If
                    ' Directory entries have an empty Name, so only their folder gets created.
                    If Not String.IsNullOrEmpty(entry.Name) Then
                        entry.ExtractToFile(fullDestPath, True)
                    End If
                Next
            End Using

            ' === Relaunch app ===
            Dim updatedExePath As String = Path.Combine(targetFolder, exeName)
            ' The app is relaunched only if the archive or existing files provided the executable.
            If File.Exists(updatedExePath) Then
                Process.Start(New ProcessStartInfo(updatedExePath) With {.UseShellExecute = True})
            End If

        Catch ex As Exception
            MsgBox("Updater error: " & ex.Message, MsgBoxStyle.Critical, "Updater")
        End Try
    End Sub
End Module
