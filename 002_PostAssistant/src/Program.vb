Friend Class Program

    Private Sub New()
    End Sub

    <STAThread()> _
    Public Shared Sub Main()
        ' Any step below that fails is skipped silently, and startup still goes on to
        ' Application.Run.
        On Error Resume Next
        DevExpress.UserSkins.OfficeSkins.Register()
        DevExpress.Skins.SkinManager.EnableFormSkins()
        Application.EnableVisualStyles()
        MainFormLoaded = False
        'create the instance and run main app
        Dim frmMain As New frmMain
        ' Reads the saved theme with VB's GetSetting under PostAssistant\Settings. Office 2007
        ' Blue is used when nothing is saved.
        Dim appTheme As String = GetSetting("PostAssistant", "Settings", "Theme", "Office 2007 Blue")
        frmMain.DefaultLookAndFeel1.LookAndFeel.SetSkinStyle(appTheme)
        ' Pushes the new skin to controls now, so the reminder dialog and main form both show it.
        DevExpress.LookAndFeel.LookAndFeelHelper.ForceDefaultLookAndFeelChanged()
        CheckRegistration()
        If gbRegStatus = False Then
            Dim RegReminder As New frmRegReminder
            ' ShowDialog blocks until the reminder closes, so the main form only starts
            ' afterwards.
            RegReminder.ShowDialog()
        End If
        ' Shown after the reminder, which this TopMost splash would cover. Its timer closes it once
        ' frmMain's first activation sets MainFormLoaded.
        Dim Splash As New frmSplash
        Splash.Show()
        Application.DoEvents()
        Application.Run(frmMain)
    End Sub
End Class
