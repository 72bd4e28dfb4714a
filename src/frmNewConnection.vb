Imports System.Data.SqlClient

''' <summary>
''' Asks for the server, its port and a SQL Server login. Connectionstring stays empty unless OK is
''' clicked, which the caller treats as nothing to do.
''' </summary>
Public Class frmNewConnection
    Public Connectionstring As String = ""

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim builder As New SqlConnectionStringBuilder
        builder.DataSource = txtServer.Text.Trim & "," & txtPort.Value
        builder.UserID = txtUserName.Text.Trim
        builder.Password = txtPassword.Text
        Connectionstring = builder.ConnectionString
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
