''' <summary>
''' The front page: its key status, EXIT, the trial and the full version's key window. Every test
''' starts with an empty key file, as a new user has.
''' </summary>
Public Class FrontPageTests

    Private ReadOnly front As frontPage

    Public Sub New()
        freshForms()
        front = Forms.frontPage
        IO.File.WriteAllText(front.keyTxtFile, String.Empty)
    End Sub

    <Fact>
    Public Sub startsWithItsBackgroundAndTheBlankKeyStatus()
        front.Show()
        Assert.NotNull(front.BackgroundImage)
        Assert.Equal("1940879915", front.Label3.Text)
        Assert.False(front.keyOK)
    End Sub

    <Fact>
    Public Sub exitEndsTheProgram()
        front.Show()
        front.Button3.PerformClick()
        Assert.True(front.IsDisposed)
    End Sub

    <Fact>
    Public Sub closingThePlannerEndsTheProgram()
        front.Show()
        Forms.frmRetire.Show()
        ' Closing disposes what is on the planner; the results grid serves the other tests.
        ReportGrid.Parent = Nothing
        Forms.frmRetire.Close()
        Assert.True(front.IsDisposed)
    End Sub

    <Fact>
    Public Sub trialAsksFirstAndThenStopsAtTheHiddenRegistryKey()
        front.Show()
        Using closer As New ModalCloser("Yes")
            Assert.Throws(Of ArgumentException)(Sub() front.LaunchTrialButton.PerformClick())
            Assert.Equal({"1940880010"}, closer.Messages)
        End Using
        Assert.False(front.keyOK)
        Assert.Equal(String.Empty, IO.File.ReadAllText(front.keyTxtFile))
        Assert.False(Forms.frmRetire.Visible)
    End Sub

    <Fact>
    Public Sub keyWindowTellsAnEmptyKeyFromAnInvalidOne()
        front.Show()
        front.LaunchFullButton.PerformClick()
        Dim keys As keyWindow = Forms.keyWindow
        Assert.True(keys.Visible)
        Assert.Equal("1940877574", keys.Label2.Text)

        keys.keyBox.Text = "not a key"
        keys.enterKeyButton.PerformClick()
        Assert.Equal("1940880970", keys.Label2.Text)
        Assert.False(front.keyOK)
        Assert.Equal(String.Empty, IO.File.ReadAllText(front.keyTxtFile))
        Assert.False(Forms.frmRetire.Visible)
    End Sub

    <Fact>
    Public Sub anExpiredKeyIsRefused()
        IO.File.WriteAllText(front.keyTxtFile, CryptoHelper.EncodeKey("01012000"))
        front.Show()
        Assert.Equal("1940880136", front.Label3.Text)
        Assert.False(front.keyOK)
    End Sub

End Class
