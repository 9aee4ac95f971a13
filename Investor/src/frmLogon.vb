Imports System.Data.OleDb
Public Class frmLogon

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub cmdLogon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLogon.Click
        Dim adp As New OleDbDataAdapter("SELECT UserName, Passwrd FROM Control", Main.CN.ConnectionString)
        Dim ds As New DataSet("Control")
        Try
            adp.Fill(ds, "Control")
            Dim dr As DataRow = ds.Tables(0).Rows(0)
            ' The password box turns what is typed into lower case, so the stored password is compared
            ' in lower case too.
            If (txtPassword.Text = LCase(dr.Item(1))) Then
                Me.Close()
            Else
                MsgBox("Invalid UserName or Password.")
            End If

        Catch ex As Exception
            MsgBox("Error reading the user name and password: " & ex.Message)
        Finally
            ds.Dispose()
            adp.Dispose()
        End Try
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Application.Exit()
    End Sub
End Class
