''' <summary>
''' Collects a link target, either a file path or an address, together with the text to display for
''' it. When OK is pressed, both values are handed to frmNote through its lblLinkData and
''' lblLinkDisplayChar labels. The browse button only fills the target box. Load clears both boxes
''' each time the dialog opens, so earlier entries are not carried over.
''' </summary>
Public Class dlgLinkFileNameData


    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' An empty target is refused and the dialog stays open, but empty display text is accepted
        ' and passed on as is.
        If txtDataFileName.Text = "" Then
            MessageBox.Show("ファイル名かアドレスを入れてください", "入力を", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub

        End If

        frmNote.lblLinkData.Text = txtDataFileName.Text
        frmNote.lblLinkDisplayChar.Text = txtDisplayChar.Text
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnDataFileName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDataFileName.Click
        Dim sLinkFileName As String = ""
        '--- Show File Dialog
        With ofdLinkFileName
            .InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            .FileName = ""
            .Filter = "すべてのファイル(*.*)|*.*"
            If .ShowDialog = DialogResult.OK Then
                sLinkFileName = .FileName
            Else
                sLinkFileName = ""
            End If
        End With
        ' A cancelled file dialog returns an empty name, so an address already typed in the box is
        ' left in place.
        If sLinkFileName <> "" Then
            txtDataFileName.Text = sLinkFileName
        End If

    End Sub


    Private Sub dlgLinkFileName_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtDataFileName.Text = ""
        txtDisplayChar.Text = ""
        txtDataFileName.Focus()
    End Sub

End Class
