' Handles the about dialog: one link label opens a web address, another starts a mail message to
' the address shown in its text, and the OK button closes the dialog reporting an OK result.
Partial Public Class About

    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Try
            ' A bare host name is handed to the shell to resolve; any exception from the launch is
            ' swallowed, so a failure leaves the dialog open with no message.
            System.Diagnostics.Process.Start("www.example-vendor.example")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        ' The label's text is placed after mailto:, so text X yields mailto:X?subject=&body= with
        ' empty subject and body.
        AppStorage.RunShellCommand("mailto:" & LinkLabel2.Text & "?subject=" & "" & "&body=" & "", String.Empty, String.Empty)
    End Sub

    Private Sub About_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub About_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OK_Button.Click
        ' Setting the result before closing lets a caller that opened the dialog with ShowDialog
        ' see OK as its return value.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Label10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label10.Click

    End Sub

    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub LinkLabel4_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Label11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label11.Click

    End Sub
End Class
