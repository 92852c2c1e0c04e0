<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Splash
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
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
        Me.Banner = New System.Windows.Forms.PictureBox
        Me.TableLbl = New System.Windows.Forms.Label
        Me.NameEntry = New System.Windows.Forms.Panel
        Me.NameLbl = New System.Windows.Forms.Label
        Me.NameBox = New System.Windows.Forms.TextBox
        Me.OkBtn = New System.Windows.Forms.Button
        Me.StartBtn = New System.Windows.Forms.Button
        CType(Me.Banner, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NameEntry.SuspendLayout()
        Me.SuspendLayout()
        '
        'Banner
        '
        Me.Banner.Image = Global.MyInvaders.My.Resources.Resources.MyinvadersBanner
        Me.Banner.Location = New System.Drawing.Point(40, 12)
        Me.Banner.Name = "Banner"
        Me.Banner.Size = New System.Drawing.Size(400, 80)
        Me.Banner.TabIndex = 0
        Me.Banner.TabStop = False
        '
        'TableLbl
        '
        Me.TableLbl.Font = New System.Drawing.Font("Courier New", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableLbl.ForeColor = System.Drawing.Color.Lime
        Me.TableLbl.Location = New System.Drawing.Point(40, 108)
        Me.TableLbl.Name = "TableLbl"
        Me.TableLbl.Size = New System.Drawing.Size(400, 130)
        Me.TableLbl.TabIndex = 1
        '
        'NameEntry
        '
        Me.NameEntry.Controls.Add(Me.NameLbl)
        Me.NameEntry.Controls.Add(Me.NameBox)
        Me.NameEntry.Controls.Add(Me.OkBtn)
        Me.NameEntry.Location = New System.Drawing.Point(40, 244)
        Me.NameEntry.Name = "NameEntry"
        Me.NameEntry.Size = New System.Drawing.Size(400, 60)
        Me.NameEntry.TabIndex = 2
        Me.NameEntry.Visible = False
        '
        'NameLbl
        '
        Me.NameLbl.AutoSize = True
        Me.NameLbl.ForeColor = System.Drawing.Color.Lime
        Me.NameLbl.Location = New System.Drawing.Point(0, 0)
        Me.NameLbl.Name = "NameLbl"
        Me.NameLbl.TabIndex = 0
        Me.NameLbl.Text = "New high score! Type your name:"
        '
        'NameBox
        '
        Me.NameBox.Location = New System.Drawing.Point(0, 24)
        Me.NameBox.MaxLength = 12
        Me.NameBox.Name = "NameBox"
        Me.NameBox.Size = New System.Drawing.Size(300, 20)
        Me.NameBox.TabIndex = 1
        '
        'OkBtn
        '
        Me.OkBtn.BackColor = System.Drawing.SystemColors.Control
        Me.OkBtn.Location = New System.Drawing.Point(316, 22)
        Me.OkBtn.Name = "OkBtn"
        Me.OkBtn.Size = New System.Drawing.Size(84, 24)
        Me.OkBtn.TabIndex = 2
        Me.OkBtn.Text = "OK"
        '
        'StartBtn
        '
        Me.StartBtn.BackColor = System.Drawing.SystemColors.Control
        Me.StartBtn.Location = New System.Drawing.Point(180, 316)
        Me.StartBtn.Name = "StartBtn"
        Me.StartBtn.Size = New System.Drawing.Size(120, 30)
        Me.StartBtn.TabIndex = 3
        Me.StartBtn.Text = "Start"
        '
        'Splash
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(480, 360)
        Me.Controls.Add(Me.Banner)
        Me.Controls.Add(Me.TableLbl)
        Me.Controls.Add(Me.NameEntry)
        Me.Controls.Add(Me.StartBtn)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = Global.MyInvaders.My.Resources.Resources.Icon
        Me.MaximizeBox = False
        Me.Name = "Splash"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MyInvaders"
        CType(Me.Banner, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NameEntry.ResumeLayout(False)
        Me.NameEntry.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Banner As System.Windows.Forms.PictureBox
    Friend WithEvents TableLbl As System.Windows.Forms.Label
    Friend WithEvents NameEntry As System.Windows.Forms.Panel
    Friend WithEvents NameLbl As System.Windows.Forms.Label
    Friend WithEvents NameBox As System.Windows.Forms.TextBox
    Friend WithEvents OkBtn As System.Windows.Forms.Button
    Friend WithEvents StartBtn As System.Windows.Forms.Button

End Class
