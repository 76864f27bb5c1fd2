''' <summary>
''' The form reads group names from one outside tree list and writes picked names to another. The
''' three public fields start as new, empty controls, so they must be set to the main window's
''' controls before searching or adding, or a search just reports that there are no groups.
''' </summary>
Public Class frmSearch
    Inherits DevExpress.XtraEditors.XtraForm

	Public frmMain_lvGroups As New DevExpress.XtraTreeList.TreeList
	Public frmMain_lvSelGroups As New DevExpress.XtraTreeList.TreeList
	Public frmMain_lblSelectedGroupsCount As New System.Windows.Forms.Label

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call

	End Sub

#Region " Search Routine "
    ''' <summary>
    ''' Fills lvGroups with names from frmMain_lvGroups' "NewsGroup" column that match the text box
    ''' under the checked option, then updates the count label and buttons.
    ''' </summary>
    Private Sub PerformSearch()
        ' A failing statement is skipped and the routine carries on, so the button and cursor
        ' resets at the end still run.
        On Error Resume Next
		Dim aWords() As String
		Dim i As Integer
		Dim CurrentWord As Long

		' Old results are cleared before the checks, so a rejected search leaves the list empty.
		lvGroups.BeginUpdate()
		lvGroups.Items.Clear()
		lvGroups.EndUpdate()

		If frmMain_lvGroups.Nodes.Count = 0 Then
			MsgBox("There are no newsgroups to select from", MsgBoxStyle.OkOnly, "Operator Error")
			Exit Sub
		End If

		If txtTextToSearch.Text = "" Then
			MsgBox("Please enter a search term", MsgBoxStyle.OkOnly, "Operator Error")
			txtTextToSearch.Select()
			Exit Sub
		End If

		cmdSearch.Enabled = False
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		Dim TempStr() As String
		'Built String Array af Search Keywords
		aWords = Split(txtTextToSearch.Text, " ", -1, CompareMethod.Text)
		lvGroups.BeginUpdate()
		For i = 0 To frmMain_lvGroups.Nodes.Count - 1
			' Both sides are uppercased, so matching ignores case. Characters such as ?, # or [ in
			' a word act as Like pattern characters, not literal text.
			If optBeginning.Checked = True Then
				For CurrentWord = 0 To UBound(aWords)
					If aWords(CurrentWord) <> "" Then
						' For words "comp bin" and group "alt.binaries", "ALT.BINARIES" Like
						' "COMP*" and Like "BIN*" both fail, so the group is not listed.
						If UCase(frmMain_lvGroups.Nodes(i).GetDisplayText("NewsGroup")) Like UCase(aWords(CurrentWord)) & "*" Then
							lvGroups.Items.Add(frmMain_lvGroups.Nodes(i).GetDisplayText("NewsGroup"))
							' Pushing the counter to the last index ends the word loop after the
							' first hit, so a group matching several words is listed once.
							CurrentWord = UBound(aWords)
						End If
					End If
				Next
			ElseIf optAnywhereInName.Checked = True Then
				For CurrentWord = 0 To UBound(aWords)
					If aWords(CurrentWord) <> "" Then
						' For "comp bin", "ALT.BINARIES" Like "*BIN*" succeeds, so the group is
						' listed once.
						If UCase(frmMain_lvGroups.Nodes(i).GetDisplayText("NewsGroup")) Like "*" & UCase(aWords(CurrentWord)) & "*" Then
							lvGroups.Items.Add(frmMain_lvGroups.Nodes(i).GetDisplayText("NewsGroup"))
							CurrentWord = UBound(aWords)
						End If
					End If
				Next
			ElseIf optMatchSubCategoryName.Checked = True Then
				' This mode uses the whole text box, not the split words, and compares it with
				' each dot-separated part. Every equal part adds the group, so "alt.test.test"
				' searched with "test" is listed twice.
				TempStr = Split(UCase(frmMain_lvGroups.Nodes(i).GetDisplayText("NewsGroup")), ".", -1, CompareMethod.Text)
				For CurrentWord = 0 To UBound(TempStr)
					If UCase(TempStr(CurrentWord)) = UCase(txtTextToSearch.Text) Then
						lvGroups.Items.Add(frmMain_lvGroups.Nodes(i).GetDisplayText("NewsGroup"))
					End If
				Next
			End If
		Next

		lvGroups.EndUpdate()
		cmdSearch.Enabled = True
		Me.Cursor = System.Windows.Forms.Cursors.Default
		' Counts search results only, not the main window's selection.
		lblSelectedGroups.Text = "Selected Groups: " & lvGroups.Items.Count

		If lvGroups.Items.Count > 0 Then
			cmdAddToSelGroups.Enabled = True
			cmdClear.Enabled = True
			cmdRemove.Enabled = True
		End If
	End Sub
#End Region

#Region " Add To Selected List "
    ''' <summary>
    ''' Appends every result row, selected or not, as a root node of frmMain_lvSelGroups. It does
    ''' not check for names already in that list, so repeated adds duplicate them.
    ''' </summary>
    Private Sub AddToGroups()
        On Error Resume Next
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        cmdAddToSelGroups.Enabled = False

        If lvGroups.Items.Count = 0 Then
            MsgBox("There are no search results to append to  the Selected Groups List", MsgBoxStyle.Information)
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If

        Dim X As Integer
        Dim ParentNode As DevExpress.XtraTreeList.Nodes.TreeListNode = Nothing

        ' Wrapping the appends in an unbound load batches the tree updates into one.
        frmMain_lvSelGroups.BeginUnboundLoad()
        For X = 0 To lvGroups.Items.Count - 1
            frmMain_lvSelGroups.AppendNode(New Object() {lvGroups.Items(X).Text}, ParentNode)

        Next
        frmMain_lvSelGroups.EndUnboundLoad()
        cmdAddToSelGroups.Enabled = True
        Me.Cursor = System.Windows.Forms.Cursors.Default
        ' Shows the total node count, including entries that were there before this add.
        frmMain_lblSelectedGroupsCount.Text = CStr(frmMain_lvSelGroups.Nodes.Count)
    End Sub
#End Region

#Region " Remove Selected Function "
    ''' <summary>
    ''' Deletes the highlighted result rows after a Yes confirmation and disables the result buttons
    ''' once the list is empty.
    ''' </summary>
    Private Sub RemoveItem()
        On Error Resume Next

        If lvGroups.Items.Count = 0 Then
            cmdAddToSelGroups.Enabled = False
            cmdClear.Enabled = False
            cmdRemove.Enabled = False
            Exit Sub
        End If

        If lvGroups.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        If MsgBox("Are you sure you want to delete the selected items?", MsgBoxStyle.YesNo, "Confirm Delete") <> MsgBoxResult.Yes Then
            Exit Sub
        End If


        Dim i As Integer
        lvGroups.BeginUpdate()
        ' Walking the selection from the end removes the highest index first, so the indexes of
        ' the selected rows still to go stay valid.
        For i = lvGroups.SelectedItems.Count - 1 To 0 Step -1
            lvGroups.Items.RemoveAt(lvGroups.SelectedItems(i).Index)
        Next
        lblSelectedGroups.Text = "Selected Groups: " & lvGroups.Items.Count
        lvGroups.EndUpdate()

        If lvGroups.Items.Count = 0 Then
            cmdAddToSelGroups.Enabled = False
            cmdClear.Enabled = False
            cmdRemove.Enabled = False
        End If
    End Sub
#End Region


#Region " Form Events etc "

    Private Sub frmSearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		On Error Resume Next
		txtTextToSearch.Select()

	End Sub

	Private Sub txtTextToSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTextToSearch.KeyDown
		' Enter in the text box runs the same search as the Search button.
		If e.KeyCode = Keys.Enter Then
			PerformSearch()
		End If
	End Sub

	Private Sub cmdSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearch.Click
		PerformSearch()
	End Sub

	Private Sub cmdQuit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdQuit.Click
		Me.Close()
	End Sub

	''' <summary>
	''' Resets the form to its starting state: no results, empty search text, result buttons off and
	''' a blank count label.
	''' </summary>
	Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
		On Error Resume Next
		lvGroups.BeginUpdate()
		lvGroups.Items.Clear()
		lvGroups.EndUpdate()

		txtTextToSearch.Text = ""
		cmdAddToSelGroups.Enabled = False
		cmdClear.Enabled = False
		cmdRemove.Enabled = False
		lblSelectedGroups.Text = ""
	End Sub

	Private Sub cmdRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemove.Click
		RemoveItem()
	End Sub

	Private Sub cmdAddToSelGroups_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddToSelGroups.Click
		AddToGroups()
	End Sub
#End Region

End Class
