' xunit.runner.json keeps every test on one thread, as the program runs on one: My.Application is kept per thread.
Public Class Form1Tests

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test starts from reset settings with the
    ''' colour 10,20,30 in memory.
    ''' </summary>
    Public Sub New()
        My.Settings.Reset()
        My.Settings.Red = 10
        My.Settings.Green = 20
        My.Settings.Blue = 30
    End Sub

    ' Saved first, as a start reads the settings that the last run wrote.
    Private Shared Function Started() As Form1
        My.Settings.Save()
        Dim form As New Form1()
        form.Show()
        Return form
    End Function

    Private Shared Sub Click(form As Form1, button As MouseButtons)
        ' OnMouseClick is protected, so reflection is needed to reach it; the args give one click
        ' at 300,300 with no wheel movement, so the form handles it as if clicked.
        GetType(Form1).GetMethod("OnMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
            .Invoke(form, {New MouseEventArgs(button, 1, 300, 300, 0)})
    End Sub

    ' Starts the program from its own Main, hands the shown main form to act, then closes it.
    Private Shared Sub RunMain(act As Action(Of Form1))
        ' My.Forms.Form1 is the default instance that Main shows, so the handler is attached
        ' before the run starts; closing it ends the run, so Main returns and the test goes on.
        AddHandler My.Forms.Form1.Shown, Sub(form As Form1, e As EventArgs)
                                             act(form)
                                             form.Close()
                                         End Sub
        My.Settings.Save()
        My.MyApplication.Main(New String() {})
    End Sub

    <Fact>
    Public Sub StartShowsTheSavedColourTitleHelpAndIcon()
        ' The values are captured and checked only after Main returns, so a failed check is not
        ' raised inside the running program.
        Dim title As String = "", colour As Color, tip As String = "", help As Boolean, icon As Icon = Nothing
        RunMain(Sub(form)
                    title = form.Text
                    colour = form.BackColor
                    tip = form.ToolTip1.GetToolTip(form)
                    ' And checks both controls, so the help counts as shown only when the label
                    ' and a bar are both visible.
                    help = form.LabelMouse.Visible And form.VScrollBarRed.Visible
                    icon = form.Icon
                End Sub)
        ' The title ends with the saved 10,20,30, so it shows the colour loaded at start and not a
        ' default.
        Assert.Contains("V1.1  4-Jan-2016", title)
        Assert.EndsWith(" RGB (10,20,30)", title)
        Assert.Equal(Color.FromArgb(10, 20, 30), colour)
        Assert.StartsWith("Right Click", tip)
        Assert.True(help)
        Assert.Equal(16, icon.Width)
    End Sub

    <Fact>
    Public Sub MovingABarSetsTheColourAndTitle()
        Using form = Started()
            ' Only green changes, so red and blue keep 10 and 30; ToArgb compares just the colour
            ' values.
            form.VScrollBarGreen.Value = 100
            Assert.Equal(Color.FromArgb(10, 100, 30).ToArgb(), form.BackColor.ToArgb())
            Assert.EndsWith(" RGB (10,100,30)", form.Text)
            ' Full brightness stays: Mono pulls a value down to the bar's reachable end on a resize.
            form.VScrollBarBlue.Value = 255
            ' The resize shows the blue value survives a layout change, not only the direct set.
            form.Size = New Size(400, 300)
            Assert.EndsWith(" RGB (10,100,255)", form.Text)
        End Using
    End Sub

    <Fact>
    Public Sub WithEqualValuesAnyBarMovesTheOtherTwo()
        Using form = Started()
            form.CheckBoxEqual.Checked = True
            Dim bars = {form.VScrollBarRed, form.VScrollBarGreen, form.VScrollBarBlue}
            For Each bar In bars
                ' The bars get 100, 101 and 102, so each step is a real change and a value left
                ' over from the last bar cannot pass.
                bar.Value = 100 + Array.IndexOf(bars, bar)
                Assert.All(bars, Sub(other) Assert.Equal(bar.Value, other.Value))
                Assert.EndsWith(String.Format(" RGB ({0},{0},{0})", bar.Value), form.Text)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub RightClickHidesThenShowsTheControls()
        Using form = Started()
            Dim controls As Control() = {form.VScrollBarRed, form.VScrollBarGreen, form.VScrollBarBlue, form.CheckBoxEqual, form.LabelMouse}
            Click(form, MouseButtons.Right)
            Assert.All(controls, Sub(c) Assert.False(c.Visible))
            Click(form, MouseButtons.Right)
            Assert.All(controls, Sub(c) Assert.True(c.Visible))
        End Using
    End Sub

    <Fact>
    Public Sub LeftClickGoesFullScreenThenRestoresTheWindow()
        Using form = Started()
            ' Known windowed bounds are set first, so the second click can be checked against them
            ' exactly.
            form.Bounds = New Rectangle(50, 40, 500, 300)
            Click(form, MouseButtons.Left)
            Assert.Equal(FormBorderStyle.None, form.FormBorderStyle)
            Assert.Equal(Screen.PrimaryScreen.Bounds, form.Bounds)
            Click(form, MouseButtons.Left)
            Assert.Equal(FormBorderStyle.Sizable, form.FormBorderStyle)
            Assert.Equal(New Rectangle(50, 40, 500, 300), form.Bounds)
        End Using
    End Sub

    <Fact>
    Public Sub SettingsAreWrittenOnExitAndRestoredOnTheNextStart()
        RunMain(Sub(form)
                    form.CheckBoxEqual.Checked = True
                    form.VScrollBarRed.Value = 200
                    form.Bounds = New Rectangle(60, 70, 400, 300)
                End Sub)
        ' Reload drops the values held in memory and reads the saved ones, which proves they were
        ' written on exit.
        My.Settings.Reload()
        ' Red at 200 with the box checked moved green and blue too, and all three were saved.
        Assert.Equal({200, 200, 200}, {My.Settings.Red, My.Settings.Green, My.Settings.Blue})
        Assert.Equal({400, 300}, {My.Settings.WindowWidth, My.Settings.WindowHeight})
        Assert.True(My.Settings.BrightnessEqual)
        Assert.False(My.Settings.NeedUpgrade)
        ' A new start from the saved file must bring back the bounds, colour and box.
        Using form = Started()
            Assert.Equal(New Rectangle(60, 70, 400, 300), form.Bounds)
            Assert.Equal(Color.FromArgb(200, 200, 200).ToArgb(), form.BackColor.ToArgb())
            Assert.True(form.CheckBoxEqual.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub ASavedSizeOf100OrLessKeepsTheDesignerSize()
        Dim designer As Size
        Using form = Started()
            designer = form.Size
        End Using
        ' The width of 100 is ignored but the height of 101 is used, so each side is checked on
        ' its own.
        My.Settings.WindowWidth = 100
        My.Settings.WindowHeight = 101
        Using form = Started()
            Assert.Equal(New Size(designer.Width, 101), form.Size)
        End Using
    End Sub

    <Fact>
    Public Sub ClosingFromFullScreenSavesTheWindowedSize()
        ' No Using here, as Close on the shown form ends it.
        Dim form = Started()
        form.Size = New Size(400, 300)
        Click(form, MouseButtons.Left)
        form.Close()
        ' Closing while full screen saves the 400 by 300 windowed size, not the screen's size.
        Assert.Equal({400, 300}, {My.Settings.WindowWidth, My.Settings.WindowHeight})
    End Sub

    <Fact>
    Public Sub AStartWithTheBoxCheckedMakesTheSavedValuesEqual()
        ' With the box checked at start, all three bars take red's 10, not green's 20 or blue's
        ' 30.
        My.Settings.BrightnessEqual = True
        Using form = Started()
            Assert.Equal({10, 10, 10}, {form.VScrollBarRed.Value, form.VScrollBarGreen.Value, form.VScrollBarBlue.Value})
            Assert.Equal(Color.FromArgb(10, 10, 10).ToArgb(), form.BackColor.ToArgb())
        End Using
    End Sub

End Class
