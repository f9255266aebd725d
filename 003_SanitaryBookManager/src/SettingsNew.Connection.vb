' Builds the MySQL connection string for the settings form and declares some of its labels and
' Guna2 panels as WithEvents fields. GetFormConnectionString branches on IsLocalDatabase. The
' local branch reads each part of the string from RegistrySecureSettings. The other branch takes
' only the server from My.Settings.GlobalServer and fixes every other part. The remaining handlers
' are bound through Handles clauses to a panel's Paint event and to several labels' Click events.
Imports System.Net.Mail
Imports MySql.Data.MySqlClient
Imports Guna.UI2.WinForms
Imports System.Drawing.Drawing2D
Imports Newtonsoft.Json
Imports System.Net.Http

Partial Public Class SettingsNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents is what lets Handles clauses attach to these fields; Label29 and Label32, for
    ''' example, feed the shared click handler below.
    ''' </summary>
    Private WithEvents Label28 As Label
    Public WithEvents Label29 As Label
    Private WithEvents Label31 As Label
    Public WithEvents Label15 As Label
    Public WithEvents Label14 As Label
    Public WithEvents Label32 As Label
    Public WithEvents Label33 As Label
    Private WithEvents b2 As Guna.UI2.WinForms.Guna2Panel
    Private WithEvents b1 As Guna.UI2.WinForms.Guna2Panel
    Private WithEvents Label34 As Label
    Public WithEvents Label35 As Label
    Public WithEvents Label36 As Label
    Public WithEvents lblCharCount1 As Label
    Public WithEvents lblCharCount As Label
    Public WithEvents Label37 As Label
    Public WithEvents Label38 As Label
    Private WithEvents g2 As Guna.UI2.WinForms.Guna2Panel
    Private WithEvents g1 As Guna.UI2.WinForms.Guna2Panel
    Private WithEvents Label39 As Label
    Public WithEvents Label40 As Label
    Public WithEvents Label41 As Label
    Public WithEvents Label2 As Label
    Public WithEvents t2 As Guna.UI2.WinForms.Guna2Panel
    Public WithEvents t5 As Guna.UI2.WinForms.Guna2Panel
    Public WithEvents t4 As Guna.UI2.WinForms.Guna2Panel
    Public WithEvents t3 As Guna.UI2.WinForms.Guna2Panel
    Public WithEvents tab1 As Guna.UI2.WinForms.Guna2Panel
    Public WithEvents t6 As Guna.UI2.WinForms.Guna2Panel
    Public WithEvents Label42 As Label
    Public WithEvents Label44 As Label
    Public WithEvents Label45 As Label

    ''' <summary>
    ''' The string is rebuilt on every call, so a changed registry value or GlobalServer setting
    ''' takes effect on the next call.
    ''' </summary>
    Public Function GetFormConnectionString() As String
        If IsLocalDatabase Then
            ' Each read passes a fallback value as its second argument, such as 3306 for the port.
            Dim server As String = RegistrySecureSettings.ReadStringSecure("DbServer", "127.0.0.1")
            Dim port As Integer = RegistrySecureSettings.ReadIntSecure("DbPort", 3306)
            Dim database As String = RegistrySecureSettings.ReadStringSecure("DbName", "obvevan_healty_book")
            Dim userid As String = RegistrySecureSettings.ReadStringSecure("DbUser", "root")
            Dim password As String = RegistrySecureSettings.ReadStringSecure("DbPassword", "")
            Dim sslmode As String = RegistrySecureSettings.ReadStringSecure("SslMode", "None")

            ' AllowPublicKeyRetrieval=True lets the connector fetch the server's RSA key for
            ' password exchange when SSL is off, as with the SslMode fallback of None.
            Return $"Server={server};Port={port};Database={database};Uid={userid};Pwd={password};SslMode={sslmode};AllowPublicKeyRetrieval=True;"
        Else
            ' SslMode=Required makes the connection fail if the server offers no TLS.
            Return "Server=" & My.Settings.GlobalServer & ";Port=3306;Database=obvevan_healty_book;Uid=obvevan_admin;Pwd=YOUR_DB_PASSWORD;SslMode=Required;AllowPublicKeyRetrieval=True;"
        End If
    End Function

    ''' <summary>
    ''' Bound to majlpanel's Paint event despite the Guna2Panel3 name.
    ''' </summary>
    Private Sub Guna2Panel3_Paint(sender As Object, e As PaintEventArgs) Handles majlpanel.Paint

    End Sub

    ''' <summary>
    ''' One handler serves the Click events of nine labels; sender identifies which label was
    ''' clicked.
    ''' </summary>
    Private Sub Label19ed_Click(sender As Object, e As EventArgs) Handles Label19ed.Click, Label7.Click, Label10.Click, Label9.Click, Label8.Click, Label13.Click, Label27.Click, Label29.Click, Label32.Click

    End Sub

    Private Sub btntestsend_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Guna2Button1_Click(sender As Object, e As EventArgs)

    End Sub


End Class
