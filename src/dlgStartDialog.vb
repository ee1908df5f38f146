''' <summary>
''' Start-up chooser whose result is left as a code in lblSW when the form closes: "NewDiary",
''' "NowFolder", "OldFolder", or empty on cancel. Load preselects a new start and disables the
''' folder group, the radio handlers enable GroupBox2 only while opening is chosen, and btnNext
''' validates before setting the code.
''' </summary>
Public Class dlgStartDialog

    '****************************************************************************************
    '************************** ボタンNEXT *BTN**********************************************
    '****************************************************************************************
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        ' With neither top-level option checked, the dialog stays open and lblSW is unchanged.
        If rabNewStart.Checked = False And rabOpenclover.Checked = False Then
            MessageBox.Show("どちらかを選んでください", "選択を", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ElseIf rabNewStart.Checked = True Then
            lblSW.Text = "NewDiary"
            Me.Close()
        ElseIf rabOpenclover.Checked = True Then
            ' A folder choice is required only when opening; without one the dialog stays open.
            If rabOldDiaryFolder.Checked = False And rabNewDiaryFolder.Checked = False Then
                MessageBox.Show("どのフォルダーかを選んでください", "選択を", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If rabNewDiaryFolder.Checked = True Then
                lblSW.Text = "NowFolder"
                Me.Close()
            ElseIf rabOldDiaryFolder.Checked = True Then
                lblSW.Text = "OldFolder"
                Me.Close()
            End If
        End If
    End Sub
    Private Sub dlgStartDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        rabNewStart.Checked = True
        GroupBox2.Enabled = False
        ' Empty is the result for any close not made through a valid btnNext.
        lblSW.Text = ""
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Empty code marks cancellation.
        lblSW.Text = ""
        Me.Close()
    End Sub
    Private Sub rabOpenclover_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rabOpenclover.Click
        GroupBox2.Enabled = True
    End Sub
    Private Sub rabNewStart_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles rabNewStart.CheckedChanged
        ' Folder radios keep their state while disabled; they are read only when rabOpenclover is
        ' checked.
        GroupBox2.Enabled = False
    End Sub
    Private Sub rabOpenclover_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles rabOpenclover.CheckedChanged
        GroupBox2.Enabled = True
    End Sub

End Class
