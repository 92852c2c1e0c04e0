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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.UFOmoveTimer = New System.Windows.Forms.Timer(Me.components)
        Me.InvTimer = New System.Windows.Forms.Timer(Me.components)
        Me.UFOtimer = New System.Windows.Forms.Timer(Me.components)
        Me.UFOhitTimer = New System.Windows.Forms.Timer(Me.components)
        Me.PopBox = New System.Windows.Forms.PictureBox
        Me.StartGameTimer = New System.Windows.Forms.Timer(Me.components)
        Me.SoundTimer = New System.Windows.Forms.Timer(Me.components)
        Me.LifeBases = New System.Windows.Forms.PictureBox
        Me.CannonHitTimer = New System.Windows.Forms.Timer(Me.components)
        Me.LevelTimer = New System.Windows.Forms.Timer(Me.components)
        Me.CannonTimer = New System.Windows.Forms.Timer(Me.components)
        Me.MyMissileTimer = New System.Windows.Forms.Timer(Me.components)
        Me.ReadyLbl = New System.Windows.Forms.Label
        Me.LaunchTimer = New System.Windows.Forms.Timer(Me.components)
        Me.InvaderMissileTimer = New System.Windows.Forms.Timer(Me.components)
        Me.ScoreLbl = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.PopTimer = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New System.Windows.Forms.Label
        Me.DeadTimer = New System.Windows.Forms.Timer(Me.components)
        Me.ScreetchTimer = New System.Windows.Forms.Timer(Me.components)
        CType(Me.PopBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LifeBases, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UFOmoveTimer
        '
        Me.UFOmoveTimer.Interval = 54
        '
        'InvTimer
        '
        Me.InvTimer.Interval = 750
        '
        'UFOtimer
        '
        Me.UFOtimer.Interval = 10000
        '
        'UFOhitTimer
        '
        Me.UFOhitTimer.Interval = 3000
        '
        'PopBox
        '
        Me.PopBox.Location = New System.Drawing.Point(16, 112)
        Me.PopBox.Name = "PopBox"
        Me.PopBox.Size = New System.Drawing.Size(100, 50)
        Me.PopBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PopBox.TabIndex = 83
        Me.PopBox.TabStop = False
        Me.PopBox.Visible = False
        '
        'StartGameTimer
        '
        Me.StartGameTimer.Interval = 200
        '
        'SoundTimer
        '
        Me.SoundTimer.Interval = 1400
        '
        'LifeBases
        '
        Me.LifeBases.BackColor = System.Drawing.Color.Black
        Me.LifeBases.Location = New System.Drawing.Point(796, 9)
        Me.LifeBases.Name = "LifeBases"
        Me.LifeBases.Size = New System.Drawing.Size(100, 18)
        Me.LifeBases.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.LifeBases.TabIndex = 82
        Me.LifeBases.TabStop = False
        '
        'CannonHitTimer
        '
        Me.CannonHitTimer.Interval = 250
        '
        'LevelTimer
        '
        Me.LevelTimer.Interval = 3000
        '
        'CannonTimer
        '
        Me.CannonTimer.Interval = 10
        '
        'MyMissileTimer
        '
        Me.MyMissileTimer.Interval = 15
        '
        'ReadyLbl
        '
        Me.ReadyLbl.AutoSize = True
        Me.ReadyLbl.Font = New System.Drawing.Font("Courier New", 40.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReadyLbl.ForeColor = System.Drawing.Color.Lime
        Me.ReadyLbl.Location = New System.Drawing.Point(115, 235)
        Me.ReadyLbl.Name = "ReadyLbl"
        Me.ReadyLbl.Size = New System.Drawing.Size(729, 60)
        Me.ReadyLbl.TabIndex = 80
        Me.ReadyLbl.Text = "Get ready for level  1"
        Me.ReadyLbl.Visible = False
        '
        'LaunchTimer
        '
        Me.LaunchTimer.Interval = 250
        '
        'InvaderMissileTimer
        '
        Me.InvaderMissileTimer.Interval = 31
        '
        'ScoreLbl
        '
        Me.ScoreLbl.AutoSize = True
        Me.ScoreLbl.Font = New System.Drawing.Font("Courier New", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScoreLbl.ForeColor = System.Drawing.Color.Lime
        Me.ScoreLbl.Location = New System.Drawing.Point(84, 9)
        Me.ScoreLbl.Name = "ScoreLbl"
        Me.ScoreLbl.Size = New System.Drawing.Size(21, 22)
        Me.ScoreLbl.TabIndex = 79
        Me.ScoreLbl.Text = "0"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Courier New", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Lime
        Me.Label3.Location = New System.Drawing.Point(12, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(76, 22)
        Me.Label3.TabIndex = 78
        Me.Label3.Text = "Score:"
        '
        'PopTimer
        '
        Me.PopTimer.Interval = 150
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Courier New", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Lime
        Me.Label1.Location = New System.Drawing.Point(714, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 22)
        Me.Label1.TabIndex = 77
        Me.Label1.Text = "Lives:"
        '
        'DeadTimer
        '
        Me.DeadTimer.Interval = 3000
        '
        'ScreetchTimer
        '
        Me.ScreetchTimer.Interval = 10000
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(942, 686)
        Me.Controls.Add(Me.PopBox)
        Me.Controls.Add(Me.LifeBases)
        Me.Controls.Add(Me.ReadyLbl)
        Me.Controls.Add(Me.ScoreLbl)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form1"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "spacegame.example"
        CType(Me.PopBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LifeBases, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents UFOmoveTimer As System.Windows.Forms.Timer
    Friend WithEvents InvTimer As System.Windows.Forms.Timer
    Friend WithEvents UFOtimer As System.Windows.Forms.Timer
    Friend WithEvents UFOhitTimer As System.Windows.Forms.Timer
    Friend WithEvents PopBox As System.Windows.Forms.PictureBox
    Friend WithEvents StartGameTimer As System.Windows.Forms.Timer
    Friend WithEvents SoundTimer As System.Windows.Forms.Timer
    Friend WithEvents LifeBases As System.Windows.Forms.PictureBox
    Friend WithEvents CannonHitTimer As System.Windows.Forms.Timer
    Friend WithEvents LevelTimer As System.Windows.Forms.Timer
    Friend WithEvents CannonTimer As System.Windows.Forms.Timer
    Friend WithEvents MyMissileTimer As System.Windows.Forms.Timer
    Friend WithEvents ReadyLbl As System.Windows.Forms.Label
    Friend WithEvents LaunchTimer As System.Windows.Forms.Timer
    Friend WithEvents InvaderMissileTimer As System.Windows.Forms.Timer
    Friend WithEvents ScoreLbl As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PopTimer As System.Windows.Forms.Timer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DeadTimer As System.Windows.Forms.Timer
    Friend WithEvents ScreetchTimer As System.Windows.Forms.Timer

End Class
