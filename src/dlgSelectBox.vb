''' <summary>
''' Modal picker that returns OK only once a title in lsbTitiles is selected, leaving that selection
''' for the caller to read.
''' </summary>
Public Class dlgSelectBox

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If lsbTitiles.SelectedIndex = -1 Then
            MessageBox.Show("作業するタイトルをクリックしてください", "無選択", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Clearing the selection means a cancelled dialog reports SelectedIndex -1.
        lsbTitiles.ClearSelected()
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
