''' <summary>
''' Takes a full version key and checks it through the front page, which shows the outcome here.
''' </summary>
Public Class keyWindow

    Private Sub enterKeyButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles enterKeyButton.Click
        Dim front As frontPage = My.Forms.frontPage
        front.fullVersionKeyWindowStatusCheck(keyBox.Text.Trim())
        ' Only a key that the check accepts as the full version is kept in the key file.
        If front.keyOK And front.full Then IO.File.WriteAllText(front.keyTxtFile, keyBox.Text.Trim())
        front.updateFullVersionKeyForm()
    End Sub

End Class
