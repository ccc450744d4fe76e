' Reads a stored key from a text file, decodes it into a date and a version tag, and uses the
' result to set the form's status flags, label and button states. Load and keyStatusCheck run
' getKey, then getDaysCountFromKeyString, then keyStatusUpdate. The launch handlers then read
' keyOK, full and keyInvalid to open frmRetire, show keyWindow or offer a trial. The trial path
' writes a freshly encoded key 21 days ahead and counts trials in a registry value. The flags are
' only current after keyStatusUpdate has run, so every launch path refreshes status first.
Imports System.IO

Public Class frontPage

    ''' <summary>
    ''' Whole days from today to the decoded key date, or -1 when no date could be parsed.
    ''' </summary>
    Dim dayCount As Long

    Public keyOK As Boolean = False
    Public blankKey As Boolean = False
    Public keyInvalid As Boolean = False
    Dim registryExpirationDaysCountString As String

    Public full As Boolean

    ''' <summary>
    ''' fullVersionKeyString holds the raw key file contents from the last getKey call, and
    ''' dayCountString holds the decoded text.
    ''' </summary>
    Dim fullVersionKeyString, dayCountString, displayTodayDayString As String

    Dim return_value As Object

    Dim fileReader As System.IO.StreamReader

    Dim fileExists As Boolean

    Dim fileWriter As System.IO.StreamWriter

    ''' <summary>
    ''' Resolved once, when the form is constructed, from frmRetire's data directory.
    ''' </summary>
    Public keyTxtFile As String = My.Forms.frmRetire.dataDir(ResourceLoader.LookupString(1940879691))

    Public showIntroWindow As Boolean

    ''' <summary>
    ''' Returns the encoded form of the text, or an empty string after showing a message if encoding
    ''' throws.
    ''' </summary>
    Private Function getKeyFromTextContent(ByVal keyText As Object) As String
        Dim keyString As String = String.Empty
        Try
            keyString = CryptoHelper.EncodeKey(CStr(keyText))
        Catch ex As Exception
            MsgBox(ResourceLoader.LookupString(1940880232))
        End Try
        Return keyString
    End Function

    ''' <summary>
    ''' Decodes a stored key and sets keyInvalid as a side effect, so callers can tell a decode
    ''' failure from an empty key; on failure it returns an empty string.
    ''' </summary>
    Private Function getDaysCountFromKeyString(ByVal keyText As String) As String
        Dim keyString As String = keyText
        Dim return_ As String = String.Empty
        Try
            return_ = CryptoHelper.DecodeKey(keyString)
            keyInvalid = False
        Catch ex As Exception
            keyInvalid = True
        End Try
        Return return_
    End Function

    Public Sub invalidOrExpiredKeyEvent()
        Label3.Text = ResourceLoader.LookupString(1940880136)
        LaunchTrialButton.Enabled = True
    End Sub

    ''' <summary>
    ''' The decoded text is read by position: characters 1-2 are the day, 3-4 the month, 5-8 the
    ''' year and 9-12 a version tag.
    ''' </summary>
    Private Sub keyStatusUpdate(ByVal dayCountString As String)
        If dayCountString = String.Empty Then
            blankKey = True
        Else
            blankKey = False
        End If

        Dim yearString As String = Mid(dayCountString, 5, 4)
        Dim monthString As String = Mid(dayCountString, 3, 2)
        Dim dayString As String = Mid(dayCountString, 1, 2)

        ' DateValue drops the time of day, so the subtraction counts whole days; a key dated five
        ' days after today gives dayCount 5, and one dated yesterday gives -1.
        Dim currentDate As Date = Microsoft.VisualBasic.DateValue(Microsoft.VisualBasic.Now())
        ' Starts at -1 so that blank or non-numeric parts fall into the expired or no-key branches
        ' below.
        dayCount = -1
        If Not blankKey And IsNumeric(yearString) And IsNumeric(monthString) And IsNumeric(dayString) Then
            Dim keyDate As Date = DateSerial(yearString, monthString, dayString)
            Dim daysLeft As TimeSpan = keyDate.Subtract(currentDate)
            dayCount = daysLeft.Days
        End If

        Dim versionString As String = Mid(dayCountString, 9, 4)
        ' full is set only when the four-character tag matches the resource string exactly.
        full = versionString = ResourceLoader.LookupString(1940880268)

        ' This tests the file contents from the last getKey, not the parameter, so a typed key
        ' passed in by fullVersionKeyWindowStatusCheck still uses the file's emptiness to choose
        ' between the expired message and the final branch.
        If dayCount < 0 And Not fullVersionKeyString = String.Empty Then
            invalidOrExpiredKeyEvent()
            keyOK = False
        ElseIf dayCount > -1 And Not full Then
            Label3.Text = (ResourceLoader.LookupString(1940880305) + CStr(dayCount)) + ResourceLoader.LookupString(1940880289)
            keyOK = True
            LaunchTrialButton.BackColor = Color.LightGreen
            LaunchTrialButton.Enabled = True
        ElseIf dayCount > -1 And full Then
            Label3.Text = ResourceLoader.LookupString(1940879977)
            keyOK = True
            Button6.Enabled = False
            LaunchTrialButton.BackColor = SystemColors.Control
            LaunchTrialButton.Enabled = False

            LaunchFullButton.Enabled = True
            LaunchFullButton.BackColor = Color.LightGreen

        Else
            ' Reached when no date was parsed or the date has passed, and the key file is empty.
            Label3.Text = ResourceLoader.LookupString(1940879915)
            keyOK = False
        End If

    End Sub

    Public Sub keyStatusCheck()
        getKey()

        If fullVersionKeyString = String.Empty Then
            dayCountString = String.Empty
        Else
            dayCountString = getDaysCountFromKeyString(fullVersionKeyString)
        End If

        keyStatusUpdate(dayCountString)
    End Sub
    ''' <summary>
    ''' Checks a key supplied by the caller without reading the file first.
    ''' </summary>
    Public Sub fullVersionKeyWindowStatusCheck(ByVal key As String)
        If key = String.Empty Then
            dayCountString = String.Empty
        Else
            dayCountString = getDaysCountFromKeyString(key)
        End If
        keyStatusUpdate(dayCountString)
    End Sub

    Private Sub frontPage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        getKey()
        If fullVersionKeyString = String.Empty Then
            dayCountString = String.Empty
        Else
            dayCountString = getDaysCountFromKeyString(fullVersionKeyString)
        End If
        keyStatusUpdate(dayCountString)
    End Sub

    Public Sub getKey()
        ' An empty file is created when none exists so OpenText does not fail; an empty file then
        ' reads as a blank key.
        If System.IO.File.Exists(keyTxtFile) = False Then
            FileOpen(1, keyTxtFile, OpenMode.Output)
            FileClose(1)
        End If
        fileReader = System.IO.File.OpenText(keyTxtFile)

        fullVersionKeyString = fileReader.ReadToEnd
        fileReader.Close()
    End Sub

    Private Sub launchTrialButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LaunchTrialButton.Click
        launchIntroScreenCodeProc()
    End Sub

    ''' <summary>
    ''' Exceptions from the status check are swallowed, and keyOK then keeps whatever value it
    ''' already had.
    ''' </summary>
    Private Sub launchIntroScreenCodeProc()
        Try
            keyStatusCheck()
        Catch ex As Exception

        End Try
        If keyOK Then
            My.Forms.frmRetire.Visible = True
            Visible = False
            If showIntroWindow Then
                My.Forms.introFrm.Visible = True
            End If
        Else
            ' Only Yes starts a trial; No and Cancel leave the form unchanged.
            Dim msgResult As MsgBoxResult = MsgBox(ResourceLoader.LookupString(1940880010), MsgBoxStyle.YesNoCancel)
            If msgResult = MsgBoxResult.Yes Then
                launchDemoTrialVersion()
            End If
        End If
    End Sub

    ''' <summary>
    ''' A registry value counts trial starts against toolong. When the value is absent, a 21-day key
    ''' is written and the value becomes 1. On a later call the value 1 is not below 1, so the else
    ''' branch shows the trial-used message instead.
    ''' </summary>
    Private Sub launchDemoTrialVersion()
        Dim toolong As Integer = 1
        Dim installDaysRegSubkeyString As Object
        Dim registrySubKey As String = ResourceLoader.LookupString(1940880661)
        Dim registryValue As String = ResourceLoader.LookupString(1940880848)

        installDaysRegSubkeyString = My.Computer.Registry.GetValue(registrySubKey, registryValue, Nothing)

        registryExpirationDaysCountString = CType(installDaysRegSubkeyString, String)

        If registryExpirationDaysCountString = String.Empty Or registryExpirationDaysCountString < toolong Then
            Dim manualExpireDate As String
            Dim daysToAdd As TimeSpan
            Dim manualExpire As Date

            daysToAdd = New System.TimeSpan(21, 0, 0, 0)
            manualExpire = Today + daysToAdd

            manualExpireDate = Format(manualExpire, ResourceLoader.LookupString(1940880837))

            ' The expiry date is formatted, then encoded the same way a purchased key would be
            ' stored.
            Dim expireString As String = getKeyFromTextContent(manualExpireDate)


            If registryExpirationDaysCountString = String.Empty Then
                My.Computer.Registry.SetValue(registrySubKey, registryValue, 1)
            ElseIf registryExpirationDaysCountString < toolong Then
                My.Computer.Registry.SetValue(registrySubKey, registryValue, registryExpirationDaysCountString + 1)
            End If

            ' If the key file cannot be written, the registry value is set back to 0 when it was
            ' empty, or to its previous value otherwise.
            Try
                Using sw As StreamWriter = File.CreateText(keyTxtFile)
                    sw.WriteLine(expireString)
                    sw.Flush()
                    MsgBox(ResourceLoader.LookupString(1940880842))
                End Using
            Catch exc As Exception
                If registryExpirationDaysCountString = String.Empty Then

                    My.Computer.Registry.SetValue(registrySubKey, registryValue, 0)
                Else
                    My.Computer.Registry.SetValue(registrySubKey, registryValue, registryExpirationDaysCountString)
                End If
            End Try
            ' Re-reads the new file so the label, the buttons and keyOK reflect the trial key.
            keyStatusCheck()

        Else

            Dim demoLength = toolong
            Dim demoLengthString As String = demoLength
            Dim response As MsgBoxResult

            response = MsgBox(ResourceLoader.LookupString(1940880589) +
                            demoLengthString +
                            ResourceLoader.LookupString(1940880623),
                            MsgBoxStyle.YesNoCancel)

            If response = MsgBoxResult.Yes Then
                ' Opens the target named by the resource string only when the user answers Yes.
                Process.Start(ResourceLoader.LookupString(1940881266))
            End If

        End If

    End Sub

    ''' <summary>
    ''' This handler has no Handles clause, so it runs only if it is wired up elsewhere.
    ''' </summary>
    Private Sub launchDemoTrialVersionButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        launchDemoTrialVersion()
    End Sub

    Private Sub exitButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Close()
    End Sub

    Private Sub purchaserAlreadyVisitedSiteExplorationButton_Click _
            (ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Try
            Process.Start(ResourceLoader.LookupString(1940881266))
        Catch ex As Exception
        End Try

    End Sub

    Private Sub launchFullButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LaunchFullButton.Click
        Try
            keyStatusCheck()
        Catch ex As Exception

        End Try
        ' keyWindow is shown after the refresh, so updateFullVersionKeyForm works from current
        ' flags.
        My.Forms.keyWindow.Visible = True
        updateFullVersionKeyForm()
        ' Setting TopMost on and then off brings the window to the front without leaving it pinned
        ' above other windows.
        My.Forms.keyWindow.TopMost = True
        My.Forms.keyWindow.TopMost = False

    End Sub

    ''' <summary>
    ''' A valid full key opens the main form and hides this form and keyWindow. Otherwise keyWindow
    ''' stays open and shows one of three messages: a trial key, a key that would not decode, or any
    ''' other case.
    ''' </summary>
    Public Sub updateFullVersionKeyForm()
        If keyOK And full Then
            My.Forms.frmRetire.Visible = True
            Visible = False
            My.Forms.keyWindow.Visible = False
            If showIntroWindow Then
                My.Forms.introFrm.Visible = True
            End If
        ElseIf keyOK And Not full Then
            My.Forms.keyWindow.Visible = True
            My.Forms.keyWindow.Label2.Text = ResourceLoader.LookupString(1940881181)
        ElseIf keyInvalid Then
            My.Forms.keyWindow.Visible = True
            My.Forms.keyWindow.Label2.Text = ResourceLoader.LookupString(1940880970)
        Else
            My.Forms.keyWindow.Visible = True
            My.Forms.keyWindow.Label2.Text = ResourceLoader.LookupString(1940877574)
        End If
    End Sub

    Private Sub purchaseOnlineButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Try
            ' A failure to start the process is ignored silently, here and in Button1_Click.
            Process.Start(ResourceLoader.LookupString(1940877425))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Process.Start(ResourceLoader.LookupString(1940877312))
        Catch ex As Exception
        End Try

    End Sub
End Class
