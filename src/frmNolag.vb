''' <summary>
''' Closes the dialog and opens clicked links in the text box with the system's default handler.
''' </summary>
Public Class frmNolag

    Private Sub CloseAdditional(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub OpenPublication(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkClickedEventArgs) Handles AdditionalInformation.LinkClicked
        ' The link text itself is passed to the shell, so a URL opens in the default browser.
        System.Diagnostics.Process.Start(e.LinkText)
    End Sub
End Class
