''' <summary>
''' A browser form wrapping a WebBrowser control. Toolbar buttons call the control's navigation
''' methods, and the address box feeds Navigate. The box is overwritten with the current URL after
''' each completed load. Pop-ups open as new, independent instances of this form.
''' </summary>
Public Class CollabBrowser

    Private Sub backbutton_Click(sender As Object, e As EventArgs) Handles backbutton.Click
        webbrowser.GoBack()
    End Sub

    Private Sub nextbutton_Click(sender As Object, e As EventArgs) Handles nextbutton.Click
        webbrowser.GoForward()
    End Sub

    Private Sub homebutton_Click(sender As Object, e As EventArgs) Handles homebutton.Click
        webbrowser.GoHome()
    End Sub

    Private Sub gotourlbutton_Click(sender As Object, e As EventArgs) Handles gotourlbutton.Click
        webbrowser.Navigate(urlbox.Text)
    End Sub

    ''' <summary>
    ''' Writes the browser emulation value under HKCU on every load. It is keyed by the executable's
    ''' file name alone, so it applies to any program with that name for this user.
    ''' </summary>
    Private Sub CollabBrowser_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Microsoft\Internet Explorer\Main\FeatureControl\FEATURE_BROWSER_EMULATION", System.IO.Path.GetFileName(Application.ExecutablePath), 11001)
    End Sub

    Private Sub refreshbutton_Click(sender As Object, e As EventArgs) Handles refreshbutton.Click
        webbrowser.Refresh()
    End Sub

    Private Sub webbrowser_DocumentCompleted(sender As Object, e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles webbrowser.DocumentCompleted
        ' Keeps the address box in step after link clicks, back, forward and home, not only typed
        ' URLs.
        urlbox.Text = webbrowser.Url.ToString
    End Sub

    Private Sub webbrowser_NewWindow(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles webbrowser.NewWindow
        ' Cancelling stops the control's own pop-up. The new form opens at its start page because
        ' the requested URL is not passed on.
        e.Cancel = True
        Dim newBrowser As New CollabBrowser()
        newBrowser.Show()
    End Sub

    Private Sub NewWindowButton_Click(sender As Object, e As EventArgs) Handles NewWindowButton.Click
        Dim newBrowser As New CollabBrowser()
        newBrowser.Show()
    End Sub
End Class
