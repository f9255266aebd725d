' Stand-in for Windows' cmd.exe /c with the line SBMServiceInstaller.PrepareRegistrationFolder runs:
'   (if not exist "<dir>" mkdir "<dir>") & icacls "<dir>" /grant *S-1-5-32-545:(OI)(CI)M /C
' Commands are split on "&" and run in turn, a group in parentheses as the command it holds; the exit
' code is the last one's. icacls's grant of modify rights to the Users group becomes read/write rights
' for everyone on the folder (chmod).
Imports System.IO

Module Cmd

    Function Main(args As String()) As Integer
        Dim exitCode As Integer = 0
        Dim words As New List(Of String)

        For Each word As String In args.Skip(1).Concat({"&"})
            If word = "&" Then
                exitCode = RunCommand(words)
                words.Clear()
            Else
                words.Add(word.TrimStart("("c).TrimEnd(")"c))
            End If
        Next

        Return exitCode
    End Function

    Private Function RunCommand(words As List(Of String)) As Integer
        If words.Count > 4 AndAlso String.Join(" ", words.Take(3)).Equals("if not exist", StringComparison.OrdinalIgnoreCase) Then
            If Directory.Exists(words(3)) OrElse File.Exists(words(3)) Then
                Return 0
            End If

            Return RunCommand(words.Skip(4).ToList())
        End If

        Select Case words(0).ToLowerInvariant()
            Case "mkdir"
                Directory.CreateDirectory(words(1))
                Return 0
            Case "icacls"
                If Not Directory.Exists(words(1)) Then
                    Return 2
                End If

                Using proc As Process = Process.Start("chmod", "a+rwx """ & words(1) & """")
                    proc.WaitForExit()
                    Return proc.ExitCode
                End Using
        End Select

        Console.WriteLine("'" & words(0) & "' is not recognized as an internal or external command.")
        Return 1
    End Function

End Module
