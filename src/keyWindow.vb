''' <summary>
''' Takes a full version key and checks it through the front page, which shows the outcome here.
''' </summary>
Public Class keyWindow

    Private Sub enterKeyButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles enterKeyButton.Click
        Dim front As frontPage = My.Forms.frontPage
        Dim key As String = keyBox.Text.Trim()
        front.fullVersionKeyWindowStatusCheck(key)
        ' Only a key that the check accepts as the full version is kept in the key file.
        If front.keyOK And front.full Then IO.File.WriteAllText(front.keyTxtFile, key)
        front.updateFullVersionKeyForm()
    End Sub

End Class
