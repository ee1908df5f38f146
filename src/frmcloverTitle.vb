Public Class frmcloverTitle

    Private Sub frmcloverTitle_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Working folder, which may differ from the program's folder.
        Dim str As String = My.Computer.FileSystem.CurrentDirectory

        If My.Computer.FileSystem.FileExists(str & "\cloverTitle.jpg") Then
            Me.BackgroundImage = Image.FromFile(str & "\cloverTitle.jpg")
        Else
            ' picTitle stays hidden; it only holds the built-in fallback picture.
            Me.BackgroundImage = picTitle.Image
        End If

    End Sub

    Private Sub frmcloverTitle_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' The picture read from cloverTitle.jpg is released with the form, so the file is not held.
        If Me.BackgroundImage IsNot Nothing Then Me.BackgroundImage.Dispose()
    End Sub

End Class
