''' <summary>
''' Shows the product and licence details, and turns any close request into a fade-out that ends
''' with a real close.
''' </summary>
Public Class frmAboutUs : Inherits DevExpress.XtraEditors.XtraForm

    Private WithEvents Timer As New Timers.Timer
    ''' <summary>
    ''' While False, Closing cancels each close request. Only the fade sets it True, so that the
    ''' final Close goes through.
    ''' </summary>
    Private blnClose As Boolean = False

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Each 60 ms tick lowers Opacity by 0.1, so a fade from 1.0 takes about ten ticks before Close
    ''' runs again.
    ''' </summary>
    Private Sub Timer_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles Timer.Elapsed
        On Error Resume Next
        Me.Opacity = Me.Opacity - 0.1
        If Me.Opacity = 0 Then
            Timer.Enabled = False
            blnClose = True
            Me.Close()
        End If

    End Sub

    Private Sub frmAboutUs_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        lblProgramInfo.Text = My.Application.Info.ProductName & vbNewLine & _
                    String.Format("Version {0}", My.Application.Info.Version.ToString) & vbNewLine & _
                    "Copyright " & Now.Year.ToString & " ZaltaRio" & vbNewLine & _
                    "All rights reserved"
        ' Registered copies show the customer name saved under PostAssistant/Settings/CustName, or
        ' an empty box when no name is saved.
        If gbRegStatus = False Then
            txtLicenseInfo.Text = "Demo User"
        Else
            txtLicenseInfo.Text = GetSetting("PostAssistant", "Settings", "CustName", "")

        End If
        cmdOK.Select()

    End Sub

    ''' <summary>
    ''' Every close request, whether from the Close button or the title bar, arrives here first and
    ''' starts the fade instead of closing.
    ''' </summary>
    Private Sub frmAboutUs_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        On Error Resume Next
        If blnClose = False Then
            e.Cancel = True
            Timer.SynchronizingObject = Me
            Timer.Interval = 60
            Timer.Enabled = True
        End If
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Me.Close()
    End Sub
End Class
