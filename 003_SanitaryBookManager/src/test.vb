' Declares the control fields of a Windows Forms form built with plain WinForms labels, panels and
' picture boxes and Guna.UI2 buttons and text boxes, and wires three event handlers to control
' events through Handles clauses. The fields are declared WithEvents so those Handles clauses can
' bind to them. All three handler bodies are empty, so the events they catch run no code in this
' class.
Imports Guna.UI2.WinForms

Partial Public Class test
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets Handles clauses attach to this field's events, and assigning a new control
    ''' to the field moves those handlers from the old control to the new one. Friend makes the
    ''' field reachable from any code in the same assembly.
    ''' </summary>
    Friend WithEvents Label30 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents Label28 As Label
    Friend WithEvents Panel4 As Panel
    ''' <summary>
    ''' The Guna2 fields are written fully qualified even though the namespace is imported at the
    ''' top, and both spellings name the same type.
    ''' </summary>
    Friend WithEvents Guna2Button28 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents Guna2Button26 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents Label36 As Label
    Friend WithEvents Label37 As Label
    Friend WithEvents Label38 As Label
    Friend WithEvents Label39 As Label
    Friend WithEvents Label40 As Label
    Friend WithEvents Label41 As Label
    Friend WithEvents Label42 As Label
    Friend WithEvents Label43 As Label
    Friend WithEvents Label44 As Label
    Friend WithEvents Label45 As Label
    Friend WithEvents Label46 As Label
    Friend WithEvents Panel5 As Panel
    Friend WithEvents Guna2Button30 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents Label47 As Label
    Friend WithEvents PictureBox9 As PictureBox
    Friend WithEvents Label51 As Label
    Friend WithEvents Label48 As Label
    Friend WithEvents Label50 As Label
    Friend WithEvents Label49 As Label
    Friend WithEvents Panel6 As Panel
    ''' <summary>
    ''' Guna2TextBox fields such as this one raise TextChanged, which the handler at the end of the
    ''' class binds for two of them.
    ''' </summary>
    Friend WithEvents Guna2TextBox6 As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents Guna2Button31 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents Guna2Button29 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents Label54 As Label
    Friend WithEvents Label58 As Label
    Friend WithEvents Label53 As Label
    Friend WithEvents Label52 As Label
    Friend WithEvents Panel7 As Panel
    Friend WithEvents Guna2Button32 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents Guna2Button33 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents Label55 As Label
    Friend WithEvents Label56 As Label
    Friend WithEvents Panel8 As Panel
    Friend WithEvents Label57 As Label
    Friend WithEvents Guna2Button34 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents Label62 As Label
    Friend WithEvents Guna2Button36 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents Guna2Button35 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents Label59 As Label
    Friend WithEvents Panel9 As Panel
    Friend WithEvents Label60 As Label
    Friend WithEvents Label61 As Label
    Friend WithEvents Panel10 As Panel
    Friend WithEvents Label63 As Label
    Friend WithEvents Label64 As Label
    Friend WithEvents Panel11 As Panel
    Friend WithEvents Guna2TextBox8 As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents Guna2TextBox7 As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents Label65 As Label
    Friend WithEvents Guna2Button37 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents Label68 As Label
    Friend WithEvents Label67 As Label
    Friend WithEvents Label66 As Label
    Friend WithEvents Guna2TextBox9 As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents Guna2Button38 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents Panel12 As Panel
    Friend WithEvents PictureBox10 As PictureBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Guna2Button39 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents Label69 As Label
    Friend WithEvents PictureBox11 As PictureBox
    Friend WithEvents Panel13 As Panel
    Friend WithEvents Guna2TextBox10 As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents Guna2Button42 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents Guna2Button43 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents Label72 As Label
    Friend WithEvents Label70 As Label
    Friend WithEvents Label73 As Label
    Friend WithEvents Guna2Button41 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents Guna2Button40 As Guna.UI2.WinForms.Guna2Button

    ''' <summary>
    ''' One handler serves the Click events of three buttons, and sender tells which button was
    ''' pressed. Its body is empty, so a click on any of them does nothing here.
    ''' </summary>
    Private Sub Guna2Button19_Click(sender As Object, e As EventArgs) Handles Guna2Button19.Click, Guna2Button23.Click, Guna2Button22.Click

    End Sub

    ''' <summary>
    ''' With an empty body the panel is drawn by its default painting only, although e.Graphics
    ''' could draw on it.
    ''' </summary>
    Private Sub Panel3_Paint(sender As Object, e As PaintEventArgs) Handles Panel3.Paint

    End Sub

    ''' <summary>
    ''' The TextChanged events of two text boxes share this handler, and sender tells which box
    ''' changed. Its body is empty, so edits to either box trigger no action here.
    ''' </summary>
    Private Sub Guna2TextBox8_TextChanged(sender As Object, e As EventArgs) Handles Guna2TextBox8.TextChanged, Guna2TextBox9.TextChanged

    End Sub

End Class
