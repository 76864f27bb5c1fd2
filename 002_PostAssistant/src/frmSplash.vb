''' <summary>
''' Polls the shared MainFormLoaded flag every 250 ms and, once it is true, stops the timer and
''' closes this splash screen.
''' </summary>
Public Class frmSplash

    Private Sub tmrfrmMainLoadCheck_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrfrmMainLoadCheck.Tick

        On Error Resume Next

        If MainFormLoaded Then
            tmrfrmMainLoadCheck.Enabled = False
            Me.Close()
        End If

    End Sub

End Class
