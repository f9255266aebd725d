' Stand-in for Squirrel.Windows' ReleaseEntry (not served here), written for this project:
' one line of a feed's RELEASES file, "SHA1 filename size", e.g. "5B1F... SanitaryBookManager-1.0.2-full.nupkg 1048576".
Imports System.Text.RegularExpressions

Namespace Squirrel

    Public Class ReleaseEntry
        Public ReadOnly Property SHA1 As String
        Public ReadOnly Property Filename As String
        Public ReadOnly Property Filesize As Long
        Public ReadOnly Property Version As Version
        Public ReadOnly Property IsDelta As Boolean

        Private Sub New(sha1 As String, filename As String, filesize As Long, version As Version, isDelta As Boolean)
            Me.SHA1 = sha1
            Me.Filename = filename
            Me.Filesize = filesize
            Me.Version = version
            Me.IsDelta = isDelta
        End Sub

        ''' <summary>
        ''' Reads one RELEASES line; the version comes from the package name "name-1.2.3-full.nupkg".
        ''' A blank line, a comment or any other shape gives Nothing.
        ''' </summary>
        Friend Shared Function ParseLine(line As String) As ReleaseEntry
            Dim m = Regex.Match(line.Trim(ChrW(&HFEFF), " "c, ControlChars.Tab),
                                "^([0-9A-Fa-f]{40})\s+(\S+-(\d+(?:\.\d+){1,3})-(full|delta)\.nupkg)\s+(\d+)$",
                                RegexOptions.IgnoreCase)
            If Not m.Success Then Return Nothing
            Return New ReleaseEntry(m.Groups(1).Value, m.Groups(2).Value, Long.Parse(m.Groups(5).Value),
                                    New Version(m.Groups(3).Value),
                                    m.Groups(4).Value.Equals("delta", StringComparison.OrdinalIgnoreCase))
        End Function
    End Class

End Namespace
