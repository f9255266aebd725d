' Stand-in for Active Directory through System.DirectoryServices.AccountManagement (absent from Mono), written for
' this project from Form1's calls. The directory is the file "ActiveDirectory.txt" in the running program's folder,
' one account a line, "domain|account|password|display name|group,group"; empty lines and lines starting with "#"
' are skipped. Names compare ignoring case; a group exists when an account of its domain lists it.
Namespace System.DirectoryServices.AccountManagement

    ''' <summary>
    ''' Only Domain is defined in this stub; the library's ContextType enum also has Machine and
    ''' ApplicationDirectory.
    ''' </summary>
    Public Enum ContextType
        Domain = 1
    End Enum

    Public Class PrincipalServerDownException
        Inherits Exception

        Public Sub New(message As String)
            MyBase.New(message)
        End Sub
    End Class

    Public Class PrincipalContext
        Implements IDisposable

        Friend ReadOnly Accounts As New List(Of String())
        Private ReadOnly _userName As String
        Private ReadOnly _password As String

        ''' <summary>
        ''' The contextType argument is ignored in this stub, so every context reads the same file
        ''' and matches accounts by domain name alone.
        ''' </summary>
        Public Sub New(contextType As ContextType, name As String, userName As String, password As String)
            Dim file As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ActiveDirectory.txt")
            If IO.File.Exists(file) Then
                For Each line In IO.File.ReadAllLines(file)
                    Dim fields = line.Split("|"c)
                    If fields.Length >= 5 AndAlso Not line.StartsWith("#") AndAlso Same(fields(0), name) Then Accounts.Add(fields)
                Next
            End If
            If Accounts.Count = 0 Then Throw New PrincipalServerDownException("The server could not be contacted.")
            _userName = userName
            _password = password
        End Sub

        Public Function ValidateCredentials(userName As String, password As String) As Boolean
            Return Accounts.Any(Function(a) Same(a(1), userName) AndAlso a(2) = password)
        End Function

        ''' <summary>Every query binds with the context's own account first, as a domain controller does.</summary>
        Friend Function Bind() As List(Of String())
            If Not ValidateCredentials(_userName, _password) Then
                Throw New Security.Authentication.AuthenticationException("The user name or password is incorrect.")
            End If
            Return Accounts
        End Function

        Friend Shared Function Same(a As String, b As String) As Boolean
            Return a.Trim() <> "" AndAlso String.Equals(a.Trim(), If(b, "").Trim(), StringComparison.OrdinalIgnoreCase)
        End Function

        ''' <summary>
        ''' Empty in this stub, where the library's Dispose releases the context's directory
        ''' connections.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class UserPrincipal
        Implements IDisposable

        Private ReadOnly _groups As String()

        Private Sub New(account As String())
            DisplayName = account(3)
            _groups = account(4).Split(","c)
        End Sub

        Public ReadOnly Property DisplayName As String

        Public Shared Function FindByIdentity(context As PrincipalContext, identityValue As String) As UserPrincipal
            Dim account = context.Bind().FirstOrDefault(Function(a) PrincipalContext.Same(a(1), identityValue))
            Return If(account Is Nothing, Nothing, New UserPrincipal(account))
        End Function

        Public Function IsMemberOf(group As GroupPrincipal) As Boolean
            Return _groups.Any(Function(g) PrincipalContext.Same(g, group.Name))
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class GroupPrincipal
        Implements IDisposable

        Private Sub New(name As String)
            Me.Name = name
        End Sub

        Public ReadOnly Property Name As String

        Public Shared Function FindByIdentity(context As PrincipalContext, identityValue As String) As GroupPrincipal
            Dim found = context.Bind().Any(Function(a) a(4).Split(","c).Any(Function(g) PrincipalContext.Same(g, identityValue)))
            ' The group's Name is the trimmed text that was searched for, not the spelling stored
            ' in the file as the library's directory name would be.
            Return If(found, New GroupPrincipal(identityValue.Trim()), Nothing)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

End Namespace
