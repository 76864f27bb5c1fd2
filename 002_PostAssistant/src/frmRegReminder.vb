#Region " Imports "

Imports System.ComponentModel


#End Region

Public Class frmRegReminder

#Region " Timer "

    ''' <summary>
    ''' Started only by the Closing handler; each tick lowers the opacity by 0.1.
    ''' </summary>
    Private WithEvents Timer As New System.Timers.Timer

    Private Sub Timer_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles Timer.Elapsed
        On Error Resume Next

        ' At 50 ms per tick, full opacity reaches zero after about ten ticks, roughly half a
        ' second.
        Me.Opacity = Me.Opacity - 0.1

        If Me.Opacity = 0 Then
            ' Set first so the Closing handler lets this second close through rather than
            ' restarting the fade.
            blnClose = True
            Me.Close()
        End If

    End Sub

#End Region

#Region " Form Load and unload "

    Private Sub frmRegReminder_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        On Error Resume Next

        ' Errors from navigating to the page beside the program are skipped.
        Me.WebBrowser1.Navigate(Application.StartupPath & "\RegReminderInfo.html")
    End Sub

    Dim blnClose As Boolean = False
    ''' <summary>
    ''' The first close request is always cancelled and turned into the fade, so Try It only starts
    ''' the fading.
    ''' </summary>
    Private Sub frmRegReminder_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        On Error Resume Next

        If blnClose = False Then
            e.Cancel = True
            Timer.Interval = 50
            Timer.Enabled = True
        End If

    End Sub
#End Region


    Private Sub cmdTryIt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTryIt.Click
        Me.Close()
    End Sub


    Private Sub cmdRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRegister.Click
        On Error Resume Next
        Dim f As New Register
        f.ShowDialog()
    End Sub


    Private Sub cmdVisitWebSite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdVisitWebSite.Click
        On Error Resume Next
        System.Diagnostics.Process.Start("http://vendor.example/VisitWebsite.aspx")
    End Sub

    ''' <summary>
    ''' End stops the whole application at once instead of closing only this form.
    ''' </summary>
    Private Sub cmdQuit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdQuit.Click
        On Error Resume Next
        End
    End Sub
End Class
