''' <summary>
''' The base of the eight input screens. The wizard moves their boxes onto its own panel, so the
''' screens themselves are never shown.
''' </summary>
Public Class enter_assets
    Inherits Form

    ''' <summary>
    ''' Set by save_data: True when every box on the screen holds a valid value.
    ''' </summary>
    Public inputs_OK As Boolean = True

    ''' <summary>
    ''' The largest amount of money that a box takes.
    ''' </summary>
    Protected Const maxMoney As Double = 1000000000.0

    ' Boxes that the user changed since the last save; they show LightYellow until then.
    Private changedBoxes As New List(Of Control)

    ''' <summary>
    ''' Reads the boxes into the screen's values and sets inputs_OK.
    ''' </summary>
    Public Overridable Sub save_data()
        inputs_OK = True
    End Sub

    Public Sub resetColors()
        For Each box In changedBoxes
            box.BackColor = SystemColors.Window
        Next
        changedBoxes.Clear()
    End Sub

    ' The wizard hands the boxes back here too, so the handler is removed before it is added.
    Protected Overrides Sub OnControlAdded(ByVal e As ControlEventArgs)
        MyBase.OnControlAdded(e)
        If TypeOf e.Control Is TextBox Then
            RemoveHandler e.Control.TextChanged, AddressOf boxChanged
            AddHandler e.Control.TextChanged, AddressOf boxChanged
        End If
    End Sub

    Private Sub boxChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim box As Control = sender
        box.BackColor = Color.LightYellow
        If Not changedBoxes.Contains(box) Then changedBoxes.Add(box)
    End Sub

    ''' <summary>
    ''' Reads a box as a number from min to max. The first box on the screen that isn't one is
    ''' named in a message and clears inputs_OK.
    ''' </summary>
    Protected Function readNumber(ByVal box As TextBox, ByVal boxName As String, ByVal min As Double, ByVal max As Double) As Double
        Dim value As Double
        If Not (Double.TryParse(box.Text, value) AndAlso value >= min AndAlso value <= max) And inputs_OK Then
            MsgBox(boxName + " must be a number from " + CStr(min) + " to " + CStr(max) + ".")
            inputs_OK = False
        End If
        Return value
    End Function

End Class
