Imports System.Reflection.Emit
''' <summary>
''' Controls and layout are built in the Designer partial of this class.
''' </summary>
Public Class My_Document


    ''' <summary>
    ''' Shared by seven labels; a change here affects every caption.
    ''' </summary>
    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label7.Click, Label6.Click, Label5.Click, Label4.Click, Label2.Click, Label1.Click, Label8.Click

    End Sub

    Private Sub Guna2TextBox1_TextChanged(sender As Object, e As EventArgs) Handles Guna2TextBox1.TextChanged, Guna2TextBox2.TextChanged, Guna2TextBox3.TextChanged

    End Sub
End Class
