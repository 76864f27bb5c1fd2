' Form that shows the registration status and takes a customer name and code. The first close
' request is cancelled and starts a timer that fades the form out, and the timer then closes it
' for real. A code that passes the check sets the shared gbRegStatus flag and saves the name and
' code with SaveSetting. Load reads these values back with GetSetting when the user is already
' registered.
Imports nsoftware.IPWorks
Imports System.Threading
Imports System.ComponentModel
Imports Microsoft.VisualBasic.FileIO.FileSystem

Public Class Register
    Private WithEvents Timer As New System.Timers.Timer
    ''' <summary>
    ''' Only the fade timer sets this flag. While it is False, Closing cancels the close so the fade
    ''' can run.
    ''' </summary>
    Private blnClose As Boolean = False

    Private Sub Timer_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles Timer.Elapsed
        Me.Opacity = Me.Opacity - 0.1
        ' From full opacity, ten steps of 0.1 at the 60 ms interval take about 600 ms.
        If Me.Opacity = 0 Then
            blnClose = True
            Me.Close()
        End If
    End Sub



    Private Sub Register_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        If gbRegStatus = False Then
            lblMessage.Text = "Thank you for using Post Assistant.  The unregistered version is fully functional with one limitation, you can only post up to 5 messages at a time."
        Else
            lblMessage.Text = "Thank you for using Post Assistant.  The registered version is fully functional with no limitations."
            lblRegStatus.Text = "Registered Version"
            Me.Text = "Registered"
            txtRegCode.Text = GetSetting("PostAssistant", "Settings", "RegKey", "")
            txtCustomerName.Text = GetSetting("PostAssistant", "Settings", "CustName", "")
            txtCustomerName.ReadOnly = True
            txtRegCode.ReadOnly = True
            cmdRegister.Enabled = False
        End If
    End Sub

    Private Sub Register_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If blnClose = False Then
            ' Every close path, including cmdClose and a successful Validate, is cancelled here
            ' once and then goes through the fade.
            e.Cancel = True
            Timer.Interval = 60
            Timer.Enabled = True
        End If
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub Validate()
        If txtCustomerName.Text = "" Then
            MsgBox("Please enter customer name please!")
            Exit Sub
        ElseIf txtRegCode.Text = "" Then
            MsgBox("Please enter registration code please!")
            Exit Sub
        End If
        ' Both fields must be non-empty before the check, but only the code is passed to
        ' IsRegistered.
        If IsRegistered(txtRegCode.Text) = True Then
            MsgBox("Thank you for registering!  Enjoy the software.")
            gbRegStatus = True
            SaveSetting("PostAssistant", "Settings", "RegKey", txtRegCode.Text)
            SaveSetting("PostAssistant", "Settings", "CustName", txtCustomerName.Text)
            Me.Close()
        Else
            ' The button stays disabled during the delay, so the user cannot retry until the error
            ' message has been shown.
            cmdRegister.Enabled = False
            Me.Cursor = Cursors.WaitCursor
            Sleep(2000)
            Me.Cursor = Cursors.Default
            MsgBox("Invalid Registration Code!")
            cmdRegister.Enabled = True
        End If
    End Sub

    Private Sub cmdGetKey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGetKey.Click
        On Error Resume Next
        Process.Start("http://vendor.example/purchase.aspx")
    End Sub


    Private Sub cmdRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRegister.Click
        Validate()
    End Sub
End Class
