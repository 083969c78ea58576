' The rules of the flat controls that the jobs rest on.
Public Class ControlTests

    <Fact>
    Public Sub ClicksAndTypingReachTheirEvents()
        Dim toggle As New Logbuch_V2.FlatToggle, changed = 0
        AddHandler toggle.CheckedChanged, Sub(sender) changed += 1
        ' Setting Checked from code repaints but raises no CheckedChanged, so the count stays 0.
        toggle.Checked = True
        Assert.Equal(0, changed)
        ' The click flips the True set above back to False and counts one event.
        Click(toggle)
        Assert.False(toggle.Checked)
        Assert.Equal(1, changed)

        Dim check As New Logbuch_V2.FlatCheckBox
        Click(check)
        Assert.True(check.Checked)

        Dim alert As New Logbuch_V2.FlatAlertBox
        Click(alert)
        Assert.False(alert.Visible)

        Dim box As New Logbuch_V2.FlatTextBox, typed = 0
        AddHandler box.TextChanged, Sub(sender, e) typed += 1
        ' Controls(0) is the inner TextBox, so setting its text stands for typing into it.
        box.Controls(0).Text = "getippt"
        Assert.Equal(1, typed)
        Assert.Equal("getippt", box.Text)
    End Sub
End Class
