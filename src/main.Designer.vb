<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class main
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(main))
        Me.lblinfo = New System.Windows.Forms.Label()
        Me.btnrebuild = New System.Windows.Forms.Button()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.picdonate = New System.Windows.Forms.PictureBox()
        Me.lnktwc = New System.Windows.Forms.LinkLabel()
        Me.lblauthor = New System.Windows.Forms.Label()
        Me.lbldonate = New System.Windows.Forms.Label()
        Me.lblcheck = New System.Windows.Forms.Label()
        Me.chkxp = New System.Windows.Forms.CheckBox()
        Me.chkvista7 = New System.Windows.Forms.CheckBox()
        Me.lblfolder = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.picdonate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblinfo
        '
        Me.lblinfo.AutoSize = True
        Me.lblinfo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblinfo.Location = New System.Drawing.Point(19, 9)
        Me.lblinfo.Name = "lblinfo"
        Me.lblinfo.Size = New System.Drawing.Size(244, 16)
        Me.lblinfo.TabIndex = 0
        Me.lblinfo.Text = "Click Rebuild to Rebuild your Icon Cache"
        '
        'btnrebuild
        '
        Me.btnrebuild.Enabled = False
        Me.btnrebuild.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnrebuild.Location = New System.Drawing.Point(27, 69)
        Me.btnrebuild.Name = "btnrebuild"
        Me.btnrebuild.Size = New System.Drawing.Size(98, 66)
        Me.btnrebuild.TabIndex = 1
        Me.btnrebuild.Text = "Rebuild"
        Me.btnrebuild.UseVisualStyleBackColor = True
        '
        'btnclose
        '
        Me.btnclose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnclose.Location = New System.Drawing.Point(168, 69)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(98, 66)
        Me.btnclose.TabIndex = 2
        Me.btnclose.Text = "Close"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'picdonate
        '
        Me.picdonate.BackgroundImage = Global.IconCache_Rebuilder.My.Resources.Resources.donatebutton
        Me.picdonate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picdonate.Location = New System.Drawing.Point(209, 200)
        Me.picdonate.Name = "picdonate"
        Me.picdonate.Size = New System.Drawing.Size(69, 36)
        Me.picdonate.TabIndex = 3
        Me.picdonate.TabStop = False
        '
        'lnktwc
        '
        Me.lnktwc.AutoSize = True
        Me.lnktwc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnktwc.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnktwc.Location = New System.Drawing.Point(53, 170)
        Me.lnktwc.Name = "lnktwc"
        Me.lnktwc.Size = New System.Drawing.Size(173, 18)
        Me.lnktwc.TabIndex = 4
        Me.lnktwc.TabStop = True
        Me.lnktwc.Text = "Visit The Windows Club"
        '
        'lblauthor
        '
        Me.lblauthor.AutoSize = True
        Me.lblauthor.Location = New System.Drawing.Point(71, 147)
        Me.lblauthor.Name = "lblauthor"
        Me.lblauthor.Size = New System.Drawing.Size(139, 13)
        Me.lblauthor.TabIndex = 5
        Me.lblauthor.Text = "Created by Lee Nordavio "
        '
        'lbldonate
        '
        Me.lbldonate.Location = New System.Drawing.Point(15, 203)
        Me.lbldonate.Name = "lbldonate"
        Me.lbldonate.Size = New System.Drawing.Size(195, 33)
        Me.lbldonate.TabIndex = 6
        Me.lbldonate.Text = "*Donations further my projects and are not affiliated with The Windows Club"
        '
        'lblcheck
        '
        Me.lblcheck.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcheck.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblcheck.Location = New System.Drawing.Point(20, 47)
        Me.lblcheck.Name = "lblcheck"
        Me.lblcheck.Size = New System.Drawing.Size(244, 16)
        Me.lblcheck.TabIndex = 7
        Me.lblcheck.Text = "Icon Cache located"
        Me.lblcheck.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkxp
        '
        Me.chkxp.AutoSize = True
        Me.chkxp.Location = New System.Drawing.Point(526, 33)
        Me.chkxp.Name = "chkxp"
        Me.chkxp.Size = New System.Drawing.Size(40, 17)
        Me.chkxp.TabIndex = 8
        Me.chkxp.Text = "XP"
        Me.chkxp.UseVisualStyleBackColor = True
        '
        'chkvista7
        '
        Me.chkvista7.AutoSize = True
        Me.chkvista7.Location = New System.Drawing.Point(637, 33)
        Me.chkvista7.Name = "chkvista7"
        Me.chkvista7.Size = New System.Drawing.Size(55, 17)
        Me.chkvista7.TabIndex = 9
        Me.chkvista7.Text = "Vista7"
        Me.chkvista7.UseVisualStyleBackColor = True
        '
        'lblfolder
        '
        Me.lblfolder.AutoSize = True
        Me.lblfolder.Location = New System.Drawing.Point(418, 157)
        Me.lblfolder.Name = "lblfolder"
        Me.lblfolder.Size = New System.Drawing.Size(447, 13)
        Me.lblfolder.TabIndex = 10
        Me.lblfolder.Text = "C:\Documents and Settings\Your User Name\Local Settings\Application Data\Iconcache" & _
            ".db"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(7, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(275, 15)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "You will need to Restart PC after clicking Rebuild!"
        '
        'main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(290, 248)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblinfo)
        Me.Controls.Add(Me.lblfolder)
        Me.Controls.Add(Me.chkvista7)
        Me.Controls.Add(Me.chkxp)
        Me.Controls.Add(Me.lblcheck)
        Me.Controls.Add(Me.picdonate)
        Me.Controls.Add(Me.lbldonate)
        Me.Controls.Add(Me.lblauthor)
        Me.Controls.Add(Me.lnktwc)
        Me.Controls.Add(Me.btnclose)
        Me.Controls.Add(Me.btnrebuild)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Icon Cache Rebuilder"
        CType(Me.picdonate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblinfo As System.Windows.Forms.Label
    Friend WithEvents btnrebuild As System.Windows.Forms.Button
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents picdonate As System.Windows.Forms.PictureBox
    Friend WithEvents lnktwc As System.Windows.Forms.LinkLabel
    Friend WithEvents lblauthor As System.Windows.Forms.Label
    Friend WithEvents lbldonate As System.Windows.Forms.Label
    Friend WithEvents lblcheck As System.Windows.Forms.Label
    Friend WithEvents chkxp As System.Windows.Forms.CheckBox
    Friend WithEvents chkvista7 As System.Windows.Forms.CheckBox
    Friend WithEvents lblfolder As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label

End Class
