' Stand-in for Squirrel.Windows' UpdateManager (not served here), written for this project from Updater.vb's calls.
' The feed is a URL or a folder holding RELEASES and the packages. As with Squirrel, versions live side by side
' in "app-<version>" folders under one root, the parent of the running program's folder; packages are kept in
' "<root>\packages".
Imports System.Security.Cryptography

Namespace Squirrel

    Public Class UpdateManager
        Implements IDisposable

        Private ReadOnly _feed As String
        Private ReadOnly _http As New HttpClient()

        Public Sub New(urlOrPath As String)
            _feed = urlOrPath.TrimEnd("/"c, "\"c)
        End Sub

        ''' <summary>
        ''' Reads the feed's RELEASES. When a full package newer than the running version is listed, downloads
        ''' it, checks its size and SHA1, unpacks it into "app-&lt;version&gt;" and returns its entry; else Nothing.
        ''' A failed download or a package that does not match its line throws.
        ''' </summary>
        Public Async Function UpdateApp() As Task(Of ReleaseEntry)
            Dim running As Version = Assembly.GetEntryAssembly().GetName().Version
            Dim releases = Text.Encoding.UTF8.GetString(Await FetchAsync("RELEASES"))
            Dim newest = releases.Split({ControlChars.Cr, ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries).
                Select(Function(l) ReleaseEntry.ParseLine(l)).
                Where(Function(r) r IsNot Nothing AndAlso Not r.IsDelta AndAlso r.Version > running).
                OrderByDescending(Function(r) r.Version).FirstOrDefault()
            If newest Is Nothing Then Return Nothing

            Dim data = Await FetchAsync(newest.Filename)
            Dim sha As String
            Using hasher = SHA1.Create()
                sha = BitConverter.ToString(hasher.ComputeHash(data)).Replace("-", "")
            End Using
            If data.LongLength <> newest.Filesize OrElse Not sha.Equals(newest.SHA1, StringComparison.OrdinalIgnoreCase) Then
                Throw New InvalidDataException("Package " & newest.Filename & " does not match its RELEASES entry.")
            End If

            Dim packages = Path.Combine(RootDirectory(), "packages")
            Directory.CreateDirectory(packages)
            Dim package = Path.Combine(packages, newest.Filename)
            File.WriteAllBytes(package, data)
            Unpack(package, Path.Combine(RootDirectory(), "app-" & newest.Version.ToString()))
            Return newest
        End Function

        ''' <summary>
        ''' Starts the program from the newest "app-&lt;version&gt;" folder that holds it (else the running copy
        ''' again) and ends this process.
        ''' </summary>
        Public Shared Sub RestartApp()
            Dim exe = Path.GetFileName(Assembly.GetEntryAssembly().Location)
            Dim newest = Directory.GetDirectories(RootDirectory(), "app-*").
                Select(Function(d) New With {.Dir = d, .Ver = ParseVersion(Path.GetFileName(d).Substring(4))}).
                Where(Function(a) a.Ver IsNot Nothing AndAlso File.Exists(Path.Combine(a.Dir, exe))).
                OrderByDescending(Function(a) a.Ver).FirstOrDefault()
            Process.Start(If(newest Is Nothing, Assembly.GetEntryAssembly().Location, Path.Combine(newest.Dir, exe)))
            Environment.Exit(0)
        End Sub

        Private Async Function FetchAsync(name As String) As Task(Of Byte())
            If _feed.StartsWith("http://", StringComparison.OrdinalIgnoreCase) OrElse
               _feed.StartsWith("https://", StringComparison.OrdinalIgnoreCase) Then
                Return Await _http.GetByteArrayAsync(_feed & "/" & name)
            End If
            Return File.ReadAllBytes(Path.Combine(_feed, name))
        End Function

        ' The files of a NuGet package sit under lib\<framework>\; a package without lib\ is unpacked whole.
        Private Shared Sub Unpack(package As String, target As String)
            Using zip = ZipFile.OpenRead(package)
                Dim libs = zip.Entries.Where(Function(z) z.FullName.StartsWith("lib/", StringComparison.OrdinalIgnoreCase)).ToList()
                For Each entry In If(libs.Count > 0, libs, zip.Entries.ToList())
                    Dim name = entry.FullName
                    If libs.Count > 0 Then name = name.Substring(name.IndexOf("/"c, 4) + 1)
                    If name = "" OrElse name.EndsWith("/") Then Continue For
                    Dim dest = Path.Combine(target, name.Replace("/"c, Path.DirectorySeparatorChar))
                    Directory.CreateDirectory(Path.GetDirectoryName(dest))
                    entry.ExtractToFile(dest, True)
                Next
            End Using
        End Sub

        Private Shared Function RootDirectory() As String
            Return Directory.GetParent(AppDomain.CurrentDomain.BaseDirectory.TrimEnd("\"c, "/"c)).FullName
        End Function

        Private Shared Function ParseVersion(text As String) As Version
            Dim v As Version = Nothing
            Return If(Version.TryParse(text, v), v, Nothing)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            _http.Dispose()
        End Sub
    End Class

End Namespace
