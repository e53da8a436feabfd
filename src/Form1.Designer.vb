<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.VScrollBarRed = New System.Windows.Forms.VScrollBar()
        Me.CheckBoxEqual = New System.Windows.Forms.CheckBox()
        Me.VScrollBarGreen = New System.Windows.Forms.VScrollBar()
        Me.VScrollBarBlue = New System.Windows.Forms.VScrollBar()
        Me.LabelMouse = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 200
        Me.ToolTip1.ReshowDelay = 100
        '
        'VScrollBarRed
        '
        Me.VScrollBarRed.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.VScrollBarRed.Location = New System.Drawing.Point(9, 50)
        Me.VScrollBarRed.Maximum = 264
        Me.VScrollBarRed.Name = "VScrollBarRed"
        Me.VScrollBarRed.Size = New System.Drawing.Size(45, 366)
        Me.VScrollBarRed.TabIndex = 2
        Me.VScrollBarRed.Value = 250
        '
        'CheckBoxEqual
        '
        Me.CheckBoxEqual.AutoSize = True
        Me.CheckBoxEqual.BackColor = System.Drawing.Color.DimGray
        Me.CheckBoxEqual.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxEqual.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.CheckBoxEqual.Location = New System.Drawing.Point(8, 22)
        Me.CheckBoxEqual.Name = "CheckBoxEqual"
        Me.CheckBoxEqual.Padding = New System.Windows.Forms.Padding(3)
        Me.CheckBoxEqual.Size = New System.Drawing.Size(146, 25)
        Me.CheckBoxEqual.TabIndex = 3
        Me.CheckBoxEqual.Text = "RGB equal values"
        Me.CheckBoxEqual.UseVisualStyleBackColor = False
        '
        'VScrollBarGreen
        '
        Me.VScrollBarGreen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.VScrollBarGreen.Location = New System.Drawing.Point(59, 50)
        Me.VScrollBarGreen.Maximum = 264
        Me.VScrollBarGreen.Name = "VScrollBarGreen"
        Me.VScrollBarGreen.Size = New System.Drawing.Size(45, 366)
        Me.VScrollBarGreen.TabIndex = 4
        Me.VScrollBarGreen.Value = 250
        '
        'VScrollBarBlue
        '
        Me.VScrollBarBlue.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.VScrollBarBlue.Location = New System.Drawing.Point(109, 50)
        Me.VScrollBarBlue.Maximum = 264
        Me.VScrollBarBlue.Name = "VScrollBarBlue"
        Me.VScrollBarBlue.Size = New System.Drawing.Size(45, 366)
        Me.VScrollBarBlue.TabIndex = 5
        Me.VScrollBarBlue.Value = 250
        '
        'LabelMouse
        '
        Me.LabelMouse.AutoSize = True
        Me.LabelMouse.Location = New System.Drawing.Point(7, 6)
        Me.LabelMouse.Name = "LabelMouse"
        Me.LabelMouse.Size = New System.Drawing.Size(330, 13)
        Me.LabelMouse.TabIndex = 6
        Me.LabelMouse.Text = "Mouse Right Click = Controls On/Off, Left Click = Full Screen On/Off"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(770, 425)
        Me.Controls.Add(Me.LabelMouse)
        Me.Controls.Add(Me.VScrollBarBlue)
        Me.Controls.Add(Me.VScrollBarGreen)
        Me.Controls.Add(Me.CheckBoxEqual)
        Me.Controls.Add(Me.VScrollBarRed)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", Global.CCD_Flat_Screen.My.MySettings.Default, "WindowPos", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = Global.CCD_Flat_Screen.My.MySettings.Default.WindowPos
        Me.Name = "Form1"
        Me.Text = "CCD Flat Screen  -  "
        Me.ToolTip1.SetToolTip(Me, "Right Click to toggle controls." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Left Click to toggle full screen.")
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents VScrollBarRed As System.Windows.Forms.VScrollBar
    Friend WithEvents CheckBoxEqual As System.Windows.Forms.CheckBox
    Friend WithEvents VScrollBarGreen As System.Windows.Forms.VScrollBar
    Friend WithEvents VScrollBarBlue As System.Windows.Forms.VScrollBar
    Friend WithEvents LabelMouse As System.Windows.Forms.Label

End Class
