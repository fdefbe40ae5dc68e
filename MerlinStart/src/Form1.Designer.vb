<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents AxAgent1 As AxAgentObjects.AxAgent
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.AxAgent1 = New AxAgentObjects.AxAgent
        Me.lblCalbeLix = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblHide = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.OnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OffToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AnnounceTimeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EveryHourToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Every12HourToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Every14HourToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OffToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.AnnounceReminderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.AxAgent1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'AxAgent1
        '
        Me.AxAgent1.Enabled = True
        Me.AxAgent1.Location = New System.Drawing.Point(0, 25)
        Me.AxAgent1.Name = "AxAgent1"
        Me.AxAgent1.OcxState = CType(resources.GetObject("AxAgent1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxAgent1.Size = New System.Drawing.Size(32, 32)
        Me.AxAgent1.TabIndex = 0
        '
        'lblCalbeLix
        '
        Me.lblCalbeLix.AutoSize = True
        Me.lblCalbeLix.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCalbeLix.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblCalbeLix.Location = New System.Drawing.Point(12, 182)
        Me.lblCalbeLix.Name = "lblCalbeLix"
        Me.lblCalbeLix.Size = New System.Drawing.Size(345, 20)
        Me.lblCalbeLix.TabIndex = 1
        Me.lblCalbeLix.Text = "Get More Software at SampleSoft.example"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Location = New System.Drawing.Point(79, 34)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(211, 23)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Set Speech Recognition Properties*"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(72, 60)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(225, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "* Set your listen key (Scroll Lock is the default)"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Crimson
        Me.Label11.Location = New System.Drawing.Point(72, 82)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(220, 13)
        Me.Label11.TabIndex = 20
        Me.Label11.Text = "Be patient - engine learns with use !!!"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Crimson
        Me.Label3.Location = New System.Drawing.Point(19, 104)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(342, 13)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = """Thank you"" and ""hello"" are good commands to learn with."
        '
        'lblHide
        '
        Me.lblHide.AutoSize = True
        Me.lblHide.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHide.Location = New System.Drawing.Point(300, 34)
        Me.lblHide.Name = "lblHide"
        Me.lblHide.Size = New System.Drawing.Size(71, 13)
        Me.lblHide.TabIndex = 23
        Me.lblHide.Text = "Hide Window"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 60000
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Crimson
        Me.Label5.Location = New System.Drawing.Point(38, 151)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(279, 13)
        Me.Label5.TabIndex = 24
        Me.Label5.Text = "Click each command or use speech recognition."
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Crimson
        Me.Label6.Location = New System.Drawing.Point(35, 127)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(288, 13)
        Me.Label6.TabIndex = 25
        Me.Label6.Text = "Right click on Merlin and practice the commands."
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.AnnounceTimeToolStripMenuItem, Me.AnnounceReminderToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(384, 24)
        Me.MenuStrip1.TabIndex = 26
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OnToolStripMenuItem, Me.OffToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(84, 20)
        Me.ToolStripMenuItem1.Text = "Merlin Speaks"
        '
        'OnToolStripMenuItem
        '
        Me.OnToolStripMenuItem.Checked = True
        Me.OnToolStripMenuItem.CheckOnClick = True
        Me.OnToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.OnToolStripMenuItem.Name = "OnToolStripMenuItem"
        Me.OnToolStripMenuItem.Size = New System.Drawing.Size(90, 22)
        Me.OnToolStripMenuItem.Text = "On"
        '
        'OffToolStripMenuItem
        '
        Me.OffToolStripMenuItem.CheckOnClick = True
        Me.OffToolStripMenuItem.Name = "OffToolStripMenuItem"
        Me.OffToolStripMenuItem.Size = New System.Drawing.Size(90, 22)
        Me.OffToolStripMenuItem.Text = "Off"
        '
        'AnnounceTimeToolStripMenuItem
        '
        Me.AnnounceTimeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EveryHourToolStripMenuItem, Me.Every12HourToolStripMenuItem, Me.Every14HourToolStripMenuItem, Me.OffToolStripMenuItem1})
        Me.AnnounceTimeToolStripMenuItem.Name = "AnnounceTimeToolStripMenuItem"
        Me.AnnounceTimeToolStripMenuItem.Size = New System.Drawing.Size(92, 20)
        Me.AnnounceTimeToolStripMenuItem.Text = "Announce Time"
        '
        'EveryHourToolStripMenuItem
        '
        Me.EveryHourToolStripMenuItem.Checked = True
        Me.EveryHourToolStripMenuItem.CheckOnClick = True
        Me.EveryHourToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.EveryHourToolStripMenuItem.Name = "EveryHourToolStripMenuItem"
        Me.EveryHourToolStripMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.EveryHourToolStripMenuItem.Text = "Every Hour"
        '
        'Every12HourToolStripMenuItem
        '
        Me.Every12HourToolStripMenuItem.CheckOnClick = True
        Me.Every12HourToolStripMenuItem.Name = "Every12HourToolStripMenuItem"
        Me.Every12HourToolStripMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.Every12HourToolStripMenuItem.Text = "Every 1/2 Hour"
        '
        'Every14HourToolStripMenuItem
        '
        Me.Every14HourToolStripMenuItem.CheckOnClick = True
        Me.Every14HourToolStripMenuItem.Name = "Every14HourToolStripMenuItem"
        Me.Every14HourToolStripMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.Every14HourToolStripMenuItem.Text = "Every 1/4 Hour"
        '
        'OffToolStripMenuItem1
        '
        Me.OffToolStripMenuItem1.CheckOnClick = True
        Me.OffToolStripMenuItem1.Name = "OffToolStripMenuItem1"
        Me.OffToolStripMenuItem1.Size = New System.Drawing.Size(147, 22)
        Me.OffToolStripMenuItem1.Text = "Off"
        '
        'AnnounceReminderToolStripMenuItem
        '
        Me.AnnounceReminderToolStripMenuItem.Name = "AnnounceReminderToolStripMenuItem"
        Me.AnnounceReminderToolStripMenuItem.Size = New System.Drawing.Size(115, 20)
        Me.AnnounceReminderToolStripMenuItem.Text = "Announce Reminder"
        '
        'Timer2
        '
        Me.Timer2.Enabled = True
        Me.Timer2.Interval = 2000
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(384, 215)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblHide)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.lblCalbeLix)
        Me.Controls.Add(Me.AxAgent1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Merlin Start - version 3.0"
        CType(Me.AxAgent1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblHide As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OnToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OffToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnnounceTimeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EveryHourToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Every12HourToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Every14HourToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OffToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents AnnounceReminderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblCalbeLix As System.Windows.Forms.Label

End Class
