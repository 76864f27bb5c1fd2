Imports Post_Assistant.HelperFunctions
Imports Post_Assistant.MyEnums
Imports Post_Assistant.Settings
Imports Post_Assistant.ObscenitiesFilter
Imports System.Net.Mail
Imports nsoftware.IPWorks

Partial Public Class frmMain
    Inherits DevExpress.XtraEditors.XtraForm

#Region "private declarations"
    Private Enum SendMethod As Integer
        SEND_ALL_MESSAGES = 0
        SEND_CHECKED_MESSAGES = 1
        SEND_SELECTED_MESSAGE = 2
    End Enum
#End Region

#Region "Delegate definitions"
    Protected Delegate Sub AddToLogDelegate(ByVal [log] As String)
    Protected Delegate Sub AddToPostProgressListDelegate(ByVal Line() As Object, ByVal PostedOK As Boolean)
#End Region

    ''' <summary>
    ''' Counts one post and moves the cursors one step in the order repeats, then attachments, then
    ''' groups, then messages, so repeated calls until FinishedCountingPosts is set give the total
    ''' in TotalPostCount.
    ''' </summary>
    Private Sub GotoNextPostCount()
        ' With this in place, any statement that raises an error is skipped and the walk goes on
        ' with the next line.
        On Error Resume Next

        TotalPostCount += 1

        ' With PostMessageXNumberOfTimes = 3, the first two calls raise the counter to 1 and 2 and
        ' return early; the third resets it to 0 and lets the cursors advance.
        If oMessageSettings.Item(miMessageIndex).PostMessageXNumberOfTimes > 1 Then
            miPostThisMessageXTimesCounter += 1

            If oMessageSettings.Item(miMessageIndex).PostMessageXNumberOfTimes > miPostThisMessageXTimesCounter Then Exit Sub

            miPostThisMessageXTimesCounter = 0
        End If

        If oMessageSettings.Item(miMessageIndex).Attachments.Count > 0 Then
            If oMessageSettings.Item(miMessageIndex).SendAllAttachmentsWithEachPost = True Then
                miGroupIndex += 1
            ElseIf miAttachmentIndex >= oMessageSettings.Item(miMessageIndex).Attachments.Count Then
                miAttachmentIndex = 0
                miGroupIndex += 1
            End If
        Else
            miGroupIndex += 1
        End If

        ' A message's own group list, when enabled, replaces the project's group list as the limit
        ' for the group index.
        If oMessageSettings.Item(miMessageIndex).UseCustomGroupList = True Then
            If miGroupIndex > oMessageSettings.Item(miMessageIndex).SelectedGroupsList.Count - 1 Then
                miMessageIndex += 1
                ' Running past the last message ends the count before the subject index is
                ' touched.
                If miMessageIndex > oMessageSettings.Count - 1 Then
                    FinishedCountingPosts = True
                    Exit Sub
                Else
                    ' The next message starts its attachment, group, part and subject cursors from
                    ' zero.
                    miAttachmentIndex = 0
                    miGroupIndex = 0
                    miYencodingPartIndex = 0
                    miSubjectListIndex = 0
                End If
            End If
        Else
            If miGroupIndex > oProjectSettings.SelectedGroupsList.Count - 1 Then
                miMessageIndex += 1
                If miMessageIndex > oMessageSettings.Count - 1 Then
                    FinishedCountingPosts = True
                    Exit Sub
                Else
                    miAttachmentIndex = 0
                    miGroupIndex = 0
                    miYencodingPartIndex = 0
                    miSubjectListIndex = 0
                End If
            End If
        End If

        ' Subjects rotate, so with three subjects the index runs 0, 1, 2, 0; with zero or one
        ' subject it stays at 0.
        If miSubjectListIndex < oMessageSettings.Item(miMessageIndex).SubjectList.Count - 1 Then
            miSubjectListIndex += 1
        Else
            miSubjectListIndex = 0
        End If
    End Sub

    Private Sub mnuViewLogFolder_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuViewLogFolder.ItemClick
        Try
            ' Settings are loaded only when the path is still empty, and the path is then checked
            ' again.
            If Len(Settings.LogFolderPath) = 0 Then Settings.LoadSettings(LoadSettingsToLoad.LoadSettingsOnly)

            If Len(Settings.LogFolderPath) = 0 Then
                MsgBox("The log output folder hasn't been configured!", MsgBoxStyle.Exclamation)
            Else
                ' Starting a process with a folder path opens that folder in the Windows shell.
                Diagnostics.Process.Start(Settings.LogFolderPath)
            End If

        Catch ex As Exception
            ' Any failure is shown with its full exception text.
            MsgBox(ex.ToString)
        End Try
    End Sub

End Class
