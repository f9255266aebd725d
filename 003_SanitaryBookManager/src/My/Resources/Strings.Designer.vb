Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "16.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Class Strings
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Sanitary_Book_Manager.Strings", GetType(Strings).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Friend Shared ReadOnly Property activate_btna() As String
            Get
                Return ResourceManager.GetString("activate_btna", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ad_login_button() As String
            Get
                Return ResourceManager.GetString("ad_login_button", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property add_employer_e() As String
            Get
                Return ResourceManager.GetString("add_employer_e", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property add_employerda() As String
            Get
                Return ResourceManager.GetString("add_employerda", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property back_btn() As String
            Get
                Return ResourceManager.GetString("back_btn", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property back_btn_e() As String
            Get
                Return ResourceManager.GetString("back_btn_e", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property bck_btn1() As String
            Get
                Return ResourceManager.GetString("bck_btn1", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property btn_add_admin() As String
            Get
                Return ResourceManager.GetString("btn_add_admin", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property btnTestConnection() As String
            Get
                Return ResourceManager.GetString("btnTestConnection", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property create_account_btn() As String
            Get
                Return ResourceManager.GetString("create_account_btn", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property create_account_btntr() As String
            Get
                Return ResourceManager.GetString("create_account_btntr", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property delite_btn() As String
            Get
                Return ResourceManager.GetString("delite_btn", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property edit_back() As String
            Get
                Return ResourceManager.GetString("edit_back", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property edit_backap() As String
            Get
                Return ResourceManager.GetString("edit_backap", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property edit_backed() As String
            Get
                Return ResourceManager.GetString("edit_backed", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property edit_btned() As String
            Get
                Return ResourceManager.GetString("edit_btned", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property edit_save() As String
            Get
                Return ResourceManager.GetString("edit_save", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property edit_saveed() As String
            Get
                Return ResourceManager.GetString("edit_saveed", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property enddata1() As String
            Get
                Return ResourceManager.GetString("enddata1", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property err_msg() As String
            Get
                Return ResourceManager.GetString("err_msg", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property err2_msg() As String
            Get
                Return ResourceManager.GetString("err2_msg", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property err2_msga() As String
            Get
                Return ResourceManager.GetString("err2_msga", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property exportpdf_btned() As String
            Get
                Return ResourceManager.GetString("exportpdf_btned", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Guna2Button1a() As String
            Get
                Return ResourceManager.GetString("Guna2Button1a", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Guna2Button1tr() As String
            Get
                Return ResourceManager.GetString("Guna2Button1tr", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Guna2Button2a() As String
            Get
                Return ResourceManager.GetString("Guna2Button2a", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Guna2Button2tr() As String
            Get
                Return ResourceManager.GetString("Guna2Button2tr", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property label1() As String
            Get
                Return ResourceManager.GetString("label1", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property label10() As String
            Get
                Return ResourceManager.GetString("label10", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Label10ap() As String
            Get
                Return ResourceManager.GetString("Label10ap", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Label10e() As String
            Get
                Return ResourceManager.GetString("Label10e", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Label11() As String
            Get
                Return ResourceManager.GetString("Label11", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Label11ap() As String
            Get
                Return ResourceManager.GetString("Label11ap", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Label11e() As String
            Get
                Return ResourceManager.GetString("Label11e", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Label11ed() As String
            Get
                Return ResourceManager.GetString("Label11ed", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Label11se() As String
            Get
                Return ResourceManager.GetString("Label11se", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Label12() As String
            Get
                Return ResourceManager.GetString("Label12", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Label12ap() As String
            Get
                Return ResourceManager.GetString("Label12ap", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Label12ed() As String
            Get
                Return ResourceManager.GetString("Label12ed", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Label13() As String
            Get
                Return ResourceManager.GetString("Label13", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property label13_activation() As String
            Get
                Return ResourceManager.GetString("label13_activation", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property label13da() As String
            Get
                Return ResourceManager.GetString("label13da", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Label13ed() As String
            Get
                Return ResourceManager.GetString("Label13ed", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Label14da() As String
            Get
                Return ResourceManager.GetString("Label14da", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Label15() As String
            Get
                Return ResourceManager.GetString("Label15", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property label15da() As String
            Get
                Return ResourceManager.GetString("label15da", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Label15ed() As String
            Get
                Return ResourceManager.GetString("Label15ed", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Label16() As String
            Get
                Return ResourceManager.GetString("Label16", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property label16da() As String
            Get
                Return ResourceManager.GetString("label16da", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Label16ed() As String
            Get
                Return ResourceManager.GetString("Label16ed", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Label17() As String
            Get
                Return ResourceManager.GetString("Label17", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Label17ed() As String
            Get
                Return ResourceManager.GetString("Label17ed", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Label18() As String
            Get
                Return ResourceManager.GetString("Label18", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Label18ap() As String
            Get
                Return ResourceManager.GetString("Label18ap", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Label18da() As String
            Get
                Return ResourceManager.GetString("Label18da", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Label18ed() As String
            Get
                Return ResourceManager.GetString("Label18ed", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Label19() As String
            Get
                Return ResourceManager.GetString("Label19", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Label19ap() As String
            Get
                Return ResourceManager.GetString("Label19ap", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Label19da() As String
            Get
                Return ResourceManager.GetString("Label19da", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Label19ed() As String
            Get
                Return ResourceManager.GetString("Label19ed", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property label1a() As String
            Get
                Return ResourceManager.GetString("label1a", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property label1ap() As String
            Get
                Return ResourceManager.GetString("label1ap", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property label1da() As String
            Get
                Return ResourceManager.GetString("label1da", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property label1e() As String
            Get
                Return ResourceManager.GetString("label1e", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Label1se() As String
            Get
                Return ResourceManager.GetString("Label1se", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property label1tr() As String
            Get
                Return ResourceManager.GetString("label1tr", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property label2() As String
            Get
                Return ResourceManager.GetString("label2", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property label2_e() As String
            Get
                Return ResourceManager.GetString("label2_e", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Label20() As String
            Get
                Return ResourceManager.GetString("Label20", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Label20ap() As String
            Get
                Return ResourceManager.GetString("Label20ap", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Label20da() As String
            Get
                Return ResourceManager.GetString("Label20da", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Label20ed() As String
            Get
                Return ResourceManager.GetString("Label20ed", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Label20se() As String
            Get
                Return ResourceManager.GetString("Label20se", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Label21() As String
            Get
                Return ResourceManager.GetString("Label21", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Label21ap() As String
            Get
                Return ResourceManager.GetString("Label21ap", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Label21ed() As String
            Get
                Return ResourceManager.GetString("Label21ed", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Label21se() As String
            Get
                Return ResourceManager.GetString("Label21se", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Label22da() As String
            Get
                Return ResourceManager.GetString("Label22da", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Label25da() As String
            Get
                Return ResourceManager.GetString("Label25da", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Label2ap() As String
            Get
                Return ResourceManager.GetString("Label2ap", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property label2da() As String
            Get
                Return ResourceManager.GetString("label2da", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Label2se() As String
            Get
                Return ResourceManager.GetString("Label2se", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property label3() As String
            Get
                Return ResourceManager.GetString("label3", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property label3da() As String
            Get
                Return ResourceManager.GetString("label3da", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property label3e() As String
            Get
                Return ResourceManager.GetString("label3e", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Label3se() As String
            Get
                Return ResourceManager.GetString("Label3se", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Label3tr() As String
            Get
                Return ResourceManager.GetString("Label3tr", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property label4() As String
            Get
                Return ResourceManager.GetString("label4", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Label4ap() As String
            Get
                Return ResourceManager.GetString("Label4ap", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property label4e() As String
            Get
                Return ResourceManager.GetString("label4e", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Label4se() As String
            Get
                Return ResourceManager.GetString("Label4se", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property label4tr() As String
            Get
                Return ResourceManager.GetString("label4tr", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property label5() As String
            Get
                Return ResourceManager.GetString("label5", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Label5ap() As String
            Get
                Return ResourceManager.GetString("Label5ap", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property label5e() As String
            Get
                Return ResourceManager.GetString("label5e", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Label5tr() As String
            Get
                Return ResourceManager.GetString("Label5tr", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property label6() As String
            Get
                Return ResourceManager.GetString("label6", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property label6_a() As String
            Get
                Return ResourceManager.GetString("label6_a", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property label6ap() As String
            Get
                Return ResourceManager.GetString("label6ap", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property label6da() As String
            Get
                Return ResourceManager.GetString("label6da", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property label6e() As String
            Get
                Return ResourceManager.GetString("label6e", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Label6se() As String
            Get
                Return ResourceManager.GetString("Label6se", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property label7() As String
            Get
                Return ResourceManager.GetString("label7", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Label7ap() As String
            Get
                Return ResourceManager.GetString("Label7ap", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property label7e() As String
            Get
                Return ResourceManager.GetString("label7e", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Label7se() As String
            Get
                Return ResourceManager.GetString("Label7se", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Label8ap() As String
            Get
                Return ResourceManager.GetString("Label8ap", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property label8e() As String
            Get
                Return ResourceManager.GetString("label8e", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Label8se() As String
            Get
                Return ResourceManager.GetString("Label8se", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property label9() As String
            Get
                Return ResourceManager.GetString("label9", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Label9ap() As String
            Get
                Return ResourceManager.GetString("Label9ap", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LinkLabel1() As String
            Get
                Return ResourceManager.GetString("LinkLabel1", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LinkLabel1ed() As String
            Get
                Return ResourceManager.GetString("LinkLabel1ed", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property linkLabel2da() As String
            Get
                Return ResourceManager.GetString("linkLabel2da", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property linkLabel2e() As String
            Get
                Return ResourceManager.GetString("linkLabel2e", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LinkLabel3ed() As String
            Get
                Return ResourceManager.GetString("LinkLabel3ed", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property name1() As String
            Get
                Return ResourceManager.GetString("name1", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property print_btn() As String
            Get
                Return ResourceManager.GetString("print_btn", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property rbtnAD() As String
            Get
                Return ResourceManager.GetString("rbtnAD", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property rbtnGlobal() As String
            Get
                Return ResourceManager.GetString("rbtnGlobal", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property remove_btnda() As String
            Get
                Return ResourceManager.GetString("remove_btnda", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property save_account_settings_btn() As String
            Get
                Return ResourceManager.GetString("save_account_settings_btn", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property setdatabase_btn() As String
            Get
                Return ResourceManager.GetString("setdatabase_btn", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property startdata1() As String
            Get
                Return ResourceManager.GetString("startdata1", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property update_btn() As String
            Get
                Return ResourceManager.GetString("update_btn", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
