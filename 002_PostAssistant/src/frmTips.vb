Public Class frmTips
    ''' <summary>
    ''' Holds the full paths of Tip1 to Tip5 in display order. Load fills it, and NextTip and
    ''' PreviousTip read it by CurrentTipIndex.
    ''' </summary>
    Private TipFiles As New ArrayList
    ''' <summary>
    ''' Starts at 0 to match Tip1, the page Load opens first.
    ''' </summary>
    Private CurrentTipIndex As Int16 = 0
    Private WithEvents Timer As New System.Timers.Timer
    ''' <summary>
    ''' Lets FormClosing go through only after the fade has set it.
    ''' </summary>
    Private blnClose As Boolean = False

    Private Sub Timer_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles Timer.Elapsed
        On Error Resume Next
        Me.Opacity = Me.Opacity - 0.1
        ' Each tick lowers opacity by 0.1, so about ten 60 ms ticks fade the form out before this
        ' closes it for good.
        If Me.Opacity = 0 Then
            Timer.Enabled = False
            blnClose = True
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Cancels every close request, including the Close button, and starts the fade instead. Only
    ''' the Close call from Timer_Elapsed, with blnClose set, completes.
    ''' </summary>
    Private Sub frmTips_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If blnClose = False Then
            e.Cancel = True
            Timer.SynchronizingObject = Me
            Timer.Interval = 60
            Timer.Enabled = True
        End If
    End Sub

    Private Sub frmTips_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        WebBrowser1.Navigate(Application.StartupPath & "\Tip1.html")
        ' The default True makes tips show on first run, before anything is saved.
        Dim ShowTips As Boolean = GetSetting("PostAssistant", "Settings", "ShowTips", True)
        Me.chkShowTips.Checked = ShowTips
        TipFiles.Add(Application.StartupPath & "\Tip1.html")
        TipFiles.Add(Application.StartupPath & "\Tip2.html")
        TipFiles.Add(Application.StartupPath & "\Tip3.html")
        TipFiles.Add(Application.StartupPath & "\Tip4.html")
        TipFiles.Add(Application.StartupPath & "\Tip5.html")
    End Sub

    ''' <summary>
    ''' Setting Checked to True in Load also raises this and saves True again. The message appears
    ''' only when the box goes from checked to unchecked.
    ''' </summary>
    Private Sub chkShowTips_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowTips.CheckedChanged
        Try
            If Me.chkShowTips.Checked = True Then
                SaveSetting("PostAssistant", "Settings", "ShowTips", True)
            Else
                SaveSetting("PostAssistant", "Settings", "ShowTips", False)
                MsgBox("You can open this screen by selecting Tips on the Help menu at a later time", MsgBoxStyle.Information)
            End If
        Catch Ex As Exception
            MsgBox(Ex.ToString)
        End Try
    End Sub

    Private Sub NextTip()
        On Error Resume Next
        ' Wraps around: from index 4, the last of five, it goes back to 0.
        If CurrentTipIndex < TipFiles.Count - 1 Then
            CurrentTipIndex += 1
        Else
            CurrentTipIndex = 0
        End If
        Dim tmpTipToLoad As String = TipFiles(CurrentTipIndex)
        WebBrowser1.Navigate(tmpTipToLoad)
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        NextTip()
    End Sub

    Private Sub cmdPreviousTip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPreviousTip.Click
        PreviousTip()
    End Sub

    Private Sub PreviousTip()
        On Error Resume Next
        If CurrentTipIndex > 0 Then
            CurrentTipIndex -= 1
        Else
            ' Wraps from the first tip to index 4, a fixed last index that assumes exactly five
            ' entries in TipFiles.
            CurrentTipIndex = 4
        End If
        Dim tmpTipToLoad As String = TipFiles(CurrentTipIndex)
        WebBrowser1.Navigate(tmpTipToLoad)
    End Sub

End Class
