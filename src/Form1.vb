Public Class Form1

    Dim FormFull As Boolean = False
    Dim FormTopSave As Integer
    Dim FormLeftSave As Integer
    Dim FormWidthSave As Integer
    Dim FormHeightSave As Integer
    Dim R As Integer
    Dim G As Integer
    Dim B As Integer
    Dim IgnoreChange As Boolean = False
    Dim Title As String
    Dim Version As String = "V1.1  4-Jan-2016" 'program version
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = Me.Text & Version
        Title = Me.Text & "   "
        'default setting for form and control values
        If My.Settings.NeedUpgrade Then         ' On version upgrade, upgrade settings
            My.Settings.Upgrade()
        End If
        ' Values of 100 or less, such as an unset 0, keep the designer size.
        If My.Settings.WindowWidth > 100 Then
            Me.Width = My.Settings.WindowWidth
        End If
        If My.Settings.WindowHeight > 100 Then
            Me.Height = My.Settings.WindowHeight
        End If
        'determine screen colour setting
        R = My.Settings.Red
        G = My.Settings.Green
        B = My.Settings.Blue
        'set bar and checkbutton positions
        CheckBoxEqual.Checked = My.Settings.BrightnessEqual
        ' Each assignment fires ValueChanged when the value differs, and with the box checked the
        ' other bars are re-synced, so the channels end up equal. Saved values outside 0..255
        ' throw here.
        VScrollBarRed.Value = R
        VScrollBarGreen.Value = G
        VScrollBarBlue.Value = B
        ' Called directly because no ValueChanged fires when a saved value equals the bar's
        ' current value.
        ChangeBrightness()
    End Sub

    Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Restore the window first so the saved position, width and height are the windowed ones,
        ' not the minimized or screen ones.
        If Me.WindowState = FormWindowState.Minimized Then Me.WindowState = FormWindowState.Normal
        If FormFull Then ToggleFullScreen() 'convert back to window view
        'Save window size to settings
        My.Settings.WindowWidth = Me.Width
        My.Settings.WindowHeight = Me.Height
        My.Settings.BrightnessEqual = CheckBoxEqual.Checked
        My.Settings.Red = R
        My.Settings.Green = G
        My.Settings.Blue = B
        ' Cleared so the next start does not call Upgrade again; the settings are written on exit
        ' by the application.
        My.Settings.NeedUpgrade = False
    End Sub
    Private Sub ToggleFullScreen()
        If Not FormFull Then
            'Mode to Full screen
            ' Saved before the border goes and before the move so the windowed bounds can be restored.
            FormTopSave = Me.Top 'save window position and size
            FormLeftSave = Me.Left
            FormWidthSave = Me.Width
            FormHeightSave = Me.Height
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None 'remove window definition
            Me.Top = 0
            Me.Left = 0
            ' Covers the primary screen only.
            Me.Height = Screen.PrimaryScreen.Bounds.Height 'set window to full screen
            Me.Width = Screen.PrimaryScreen.Bounds.Width
            FormFull = True
        Else
            'Mode to window
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
            Me.Top = FormTopSave 'set window size and position to default
            Me.Left = FormLeftSave
            Me.Width = FormWidthSave
            Me.Height = FormHeightSave
            FormFull = False
        End If
    End Sub

    Private Sub Form1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            'toggle control menu
            If VScrollBarRed.Visible Then
                VScrollBarRed.Visible = False
                VScrollBarGreen.Visible = False
                VScrollBarBlue.Visible = False
                CheckBoxEqual.Visible = False
                LabelMouse.Visible = False
            Else
                VScrollBarRed.Visible = True
                VScrollBarGreen.Visible = True
                VScrollBarBlue.Visible = True
                CheckBoxEqual.Visible = True
                LabelMouse.Visible = True
            End If
        End If
        If e.Button = Windows.Forms.MouseButtons.Left Then
            'Switch between full screen modes
            ToggleFullScreen()
        End If
    End Sub
    Private Sub VScrollBarRed_ValueChanged(sender As Object, e As EventArgs) Handles VScrollBarRed.ValueChanged
        If IgnoreChange = False Then
            R = VScrollBarRed.Value
            If CheckBoxEqual.Checked Then
                ' Setting the other bars raises their ValueChanged; the flag stops those handlers
                ' from re-syncing and redrawing in turn.
                IgnoreChange = True
                VScrollBarGreen.Value = R
                VScrollBarBlue.Value = R
                G = R
                B = R
                IgnoreChange = False
            End If
            ChangeBrightness()
        End If
    End Sub
    Private Sub VScrollBarGreen_ValueChanged(sender As Object, e As EventArgs) Handles VScrollBarGreen.ValueChanged
        If IgnoreChange = False Then
            G = VScrollBarGreen.Value
            If CheckBoxEqual.Checked Then
                IgnoreChange = True
                VScrollBarRed.Value = G
                VScrollBarBlue.Value = G
                R = G
                B = G
                IgnoreChange = False
            End If
            ChangeBrightness()
        End If
    End Sub
    Private Sub VScrollBarBlue_ValueChanged(sender As Object, e As EventArgs) Handles VScrollBarBlue.ValueChanged
        If IgnoreChange = False Then
            B = VScrollBarBlue.Value
            If CheckBoxEqual.Checked Then
                IgnoreChange = True
                VScrollBarGreen.Value = B
                VScrollBarRed.Value = B
                R = B
                G = B
                IgnoreChange = False
            End If
            ChangeBrightness()
        End If
    End Sub
    Private Sub ChangeBrightness()
        Me.BackColor = Color.FromArgb(R, G, B)
        Me.Text = Title & " RGB (" & R & "," & G & "," & B & ")"
    End Sub

End Class
