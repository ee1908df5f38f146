''' <summary>
''' A modal dialog for choosing a web font name and a generic font family. Each family radio button
''' writes its choice into lblFamilyName as it changes, while the font name is copied into
''' lblFontName only when OK is pressed. Cancel closes the dialog without touching either label.
''' </summary>
Public Class dlgWebFontName

#Region "閉じるボタンクイックアクセス"

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Call Me.Close()
    End Sub

#End Region

    Private Sub dlgWebFontName_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both labels start empty, so a dialog reopened with the same instance does not show an
        ' earlier choice.
        lblFontName.Text = ""
        lblFamilyName.Text = ""
        rbMSIUGothic.Checked = True
        rbnon.Checked = True
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim oRadio As Object
        ' Controls are read late-bound, so every control in GroupBox2 is probed for Checked and
        ' Text. If several are checked, the last one in the collection sets the label.
        For Each oRadio In GroupBox2.Controls
            If oRadio.Checked = True Then
                ' The "無し" option is stored as an empty font name rather than as its caption.
                If oRadio.text = "無し" Then
                    lblFontName.Text = ""
                Else
                    lblFontName.Text = oRadio.Text
                End If
            End If
        Next
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Call Me.Close()
    End Sub

    Private Sub rbserif_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbserif.CheckedChanged
        lblFamilyName.Text = rbserif.Text
    End Sub

    Private Sub rbnon_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbnon.CheckedChanged
        ' Choosing the "none" family clears the label, matching the empty state set on load.
        lblFamilyName.Text = ""
    End Sub

    Private Sub rbsans_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbsans.CheckedChanged
        lblFamilyName.Text = rbsans.Text
    End Sub

    Private Sub rbcursive_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbcursive.CheckedChanged
        lblFamilyName.Text = rbcursive.Text
    End Sub

    Private Sub rbfantasy_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbfantasy.CheckedChanged
        lblFamilyName.Text = rbfantasy.Text
    End Sub

    Private Sub rbmonospace_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbmonospace.CheckedChanged
        lblFamilyName.Text = rbmonospace.Text
    End Sub
End Class
