' Opens the Settings form owned by the dashboard, reveals its about, tab and update panels, and
' starts an update check by simulating a click. The class also declares a COM interface for a
' window's share UI.
Imports System.Diagnostics.Eventing.Reader
Imports System.Runtime.InteropServices
Imports ReaLTaiizor.Controls
Imports System.Runtime.CompilerServices
Imports System.DirectoryServices.AccountManagement
Imports System.Net.WebRequestMethods
Imports System.Security.Cryptography
Imports System.Data.OleDb
Imports System.Reflection.Emit
Imports Guna.UI2.WinForms
Imports Mysqlx
Imports MySql.Data.MySqlClient
Imports Newtonsoft.Json
Imports Microsoft.VisualBasic.ApplicationServices
Imports System.Net.Http
Imports System.Runtime.Versioning
Imports Microsoft.Win32

Partial Public Class Dashboard
    Inherits System.Windows.Forms.Form

    Private Async Sub Guna2Button3_Click_2(sender As Object, e As EventArgs) Handles Guna2Button3.Click
        Settings.Show(Me)
        Settings.about.Visible = True
        Settings.tab4.Visible = True
        Settings.tab1.Visible = True
        ' PerformClick raises Click only when the button can be selected, which needs it visible
        ' and enabled.
        Settings.chcforupdate.PerformClick()
        Settings.updatepanel.Visible = True
    End Sub

    ''' <summary>
    ''' The native vtable is bound in declaration order, so these members must not be reordered.
    ''' </summary>
    <ComImport>
    <Guid("3A3DCD6C-3EAB-43DC-BCDE-45671CE800C8")>
    <InterfaceType(ComInterfaceType.InterfaceIsIUnknown)>
    Public Interface IDataTransferManagerInterop
        Function GetForWindow(appWindow As IntPtr, ByRef riid As Guid) As IntPtr
        Sub ShowShareUIForWindow(appWindow As IntPtr)
    End Interface
End Class
