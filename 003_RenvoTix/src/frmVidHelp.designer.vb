#Region " Imports "

Imports C1    'RenleTro
Imports C7    'Smart Client / Server (C7)  
#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVidHelp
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
        If Not IsProtected(640) Then
        Me.components = New System.ComponentModel.Container()
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(ClientConfig("288"))
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(ClientConfig("314"))
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(ClientConfig("319"))
        Dim TreeNode4 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(ClientConfig("320"))
        Dim TreeNode5 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(ClientConfig("321"))
        Dim TreeNode6 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(ClientConfig("322"))
        Dim TreeNode7 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(ClientConfig("323"), New System.Windows.Forms.TreeNode() {TreeNode3, TreeNode4, TreeNode5, TreeNode6})
        Dim TreeNode8 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(ClientConfig("324"))
        Dim TreeNode9 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(ClientConfig("325"))
        Dim TreeNode10 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(ClientConfig("326"))
        Dim TreeNode11 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(ClientConfig("327"), New System.Windows.Forms.TreeNode() {TreeNode8, TreeNode9, TreeNode10})
        Dim TreeNode12 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(ClientConfig("329"))
        Dim TreeNode13 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(ClientConfig("330"))
        Dim TreeNode14 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(ClientConfig("171"))
        Dim TreeNode15 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(ClientConfig("168"))
        Dim TreeNode16 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(ClientConfig("169"))
        Dim TreeNode17 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(ClientConfig("170"))
        Dim TreeNode18 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(ClientConfig("331"))
        Dim TreeNode19 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(ClientConfig("332"))
        Dim TreeNode20 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(ClientConfig("333"))
        Dim TreeNode21 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(ClientConfig("334"), New System.Windows.Forms.TreeNode() {TreeNode14, TreeNode15, TreeNode16, TreeNode17, TreeNode18, TreeNode19, TreeNode20})
        Dim TreeNode22 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(ClientConfig("328"), New System.Windows.Forms.TreeNode() {TreeNode1, TreeNode2, TreeNode7, TreeNode11, TreeNode12, TreeNode13, TreeNode21})
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVidHelp))
        Me.tvMain = New System.Windows.Forms.TreeView()
        Me.WB = New System.Windows.Forms.WebBrowser()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.rbLocal = New System.Windows.Forms.RadioButton()
        Me.rbWeb = New System.Windows.Forms.RadioButton()
        Me.ShockWavePlayer = New AxShockwaveFlashObjects.AxShockwaveFlash()
        Me.btnStop = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlNotFound = New System.Windows.Forms.Panel()
        Me.lblNotFound = New System.Windows.Forms.Label()
        Me.tmrBlank = New System.Windows.Forms.Timer(Me.components)
        CType(Me.ShockWavePlayer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlNotFound.SuspendLayout()
        Me.SuspendLayout()
        '
        'tvMain
        '
        Me.tvMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tvMain.Location = New System.Drawing.Point(0, 35)
        Me.tvMain.Name = "tvMain"
        TreeNode1.Name = "Help_Topic"
        TreeNode1.Text = ClientConfig("288")
        TreeNode2.Name = "Help_Toc"
        TreeNode2.Text = ClientConfig("314")
        TreeNode3.Name = "Help_Topic"
        TreeNode3.Text = ClientConfig("319")
        TreeNode4.Name = "Help_Toc"
        TreeNode4.Text = ClientConfig("320")
        TreeNode5.Name = "Help_Index"
        TreeNode5.Text = ClientConfig("321")
        TreeNode6.Name = "Help_Query"
        TreeNode6.Text = ClientConfig("322")
        TreeNode7.Name = "Help_FindUsingERG"
        TreeNode7.Text = ClientConfig("323")
        TreeNode8.Name = "Help_Topic"
        TreeNode8.Text = ClientConfig("324")
        TreeNode9.Name = "Help_Toc"
        TreeNode9.Text = ClientConfig("325")
        TreeNode10.Name = "Help_Index"
        TreeNode10.Text = ClientConfig("326")
        TreeNode11.Name = "Help_FindUsingERG"
        TreeNode11.Text = ClientConfig("327")
        TreeNode12.Name = "Help_Topic"
        TreeNode12.Text = ClientConfig("329")
        TreeNode13.Name = "Help_Toc"
        TreeNode13.Text = ClientConfig("330")
        TreeNode14.Name = "Help_Wizards"
        TreeNode14.Text = ClientConfig("171")
        TreeNode15.Name = "Help_TabsCRev"
        TreeNode15.Text = ClientConfig("168")
        TreeNode16.Name = "Help_TabsCOrig"
        TreeNode16.Text = ClientConfig("169")
        TreeNode17.Name = "Help_TabsCFields"
        TreeNode17.Text = ClientConfig("170")
        TreeNode18.Name = "Help_TabsAsmntRsch"
        TreeNode18.Text = ClientConfig("331")
        TreeNode19.Name = "Help_TabsAsmntStat"
        TreeNode19.Text = ClientConfig("332")
        TreeNode20.Name = "Help_TabsAssmntComparables"
        TreeNode20.Text = ClientConfig("333")
        TreeNode21.Name = "Help_TabsAssmnt"
        TreeNode21.Text = ClientConfig("334")
        TreeNode22.Name = "Help_Page"
        TreeNode22.Text = ClientConfig("328")
        Me.tvMain.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode22})
        Me.tvMain.Size = New System.Drawing.Size(171, 433)
        Me.tvMain.TabIndex = 0
        '
        'WB
        '
        Me.WB.Location = New System.Drawing.Point(562, 474)
        Me.WB.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WB.Name = "WB"
        Me.WB.Size = New System.Drawing.Size(113, 68)
        Me.WB.TabIndex = 1
        Me.WB.Visible = False
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(0, 474)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(171, 22)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = ClientConfig("9265")
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'rbLocal
        '
        Me.rbLocal.AutoSize = True
        Me.rbLocal.Location = New System.Drawing.Point(8, 9)
        Me.rbLocal.Name = "rbLocal"
        Me.rbLocal.Size = New System.Drawing.Size(51, 17)
        Me.rbLocal.TabIndex = 3
        Me.rbLocal.TabStop = True
        Me.rbLocal.Text = ClientConfig("259")
        Me.rbLocal.UseVisualStyleBackColor = True
        '
        'rbWeb
        '
        Me.rbWeb.AutoSize = True
        Me.rbWeb.Checked = True
        Me.rbWeb.Location = New System.Drawing.Point(105, 7)
        Me.rbWeb.Name = "rbWeb"
        Me.rbWeb.Size = New System.Drawing.Size(48, 17)
        Me.rbWeb.TabIndex = 4
        Me.rbWeb.TabStop = True
        Me.rbWeb.Text = ClientConfig("260")
        Me.rbWeb.UseVisualStyleBackColor = True
        '
        'ShockWavePlayer
        '
        Me.ShockWavePlayer.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ShockWavePlayer.Enabled = True
        Me.ShockWavePlayer.Location = New System.Drawing.Point(177, 35)
        Me.ShockWavePlayer.Name = "ShockWavePlayer"
        Me.ShockWavePlayer.OcxState = CType(resources.GetObject("ShockWavePlayer.OcxState"), System.Windows.Forms.AxHost.State)
        Me.ShockWavePlayer.Size = New System.Drawing.Size(510, 433)
        Me.ShockWavePlayer.TabIndex = 5
        '
        'btnStop
        '
        Me.btnStop.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnStop.Location = New System.Drawing.Point(195, 473)
        Me.btnStop.Name = "btnStop"
        Me.btnStop.Size = New System.Drawing.Size(75, 23)
        Me.btnStop.TabIndex = 6
        Me.btnStop.Text = ClientConfig("9314")
        Me.btnStop.UseVisualStyleBackColor = True
        '
        'pnlNotFound
        '
        Me.pnlNotFound.BackColor = System.Drawing.Color.LightSteelBlue
        Me.pnlNotFound.Controls.Add(Me.lblNotFound)
        Me.pnlNotFound.Location = New System.Drawing.Point(227, 140)
        Me.pnlNotFound.Name = "pnlNotFound"
        Me.pnlNotFound.Size = New System.Drawing.Size(298, 149)
        Me.pnlNotFound.TabIndex = 7
        Me.pnlNotFound.Visible = False
        '
        'lblNotFound
        '
        Me.lblNotFound.BackColor = System.Drawing.Color.Lavender
        Me.lblNotFound.Font = New System.Drawing.Font(ClientConfig("33011"), 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotFound.Location = New System.Drawing.Point(13, 15)
        Me.lblNotFound.Name = "lblNotFound"
        Me.lblNotFound.Size = New System.Drawing.Size(269, 122)
        Me.lblNotFound.TabIndex = 0
        Me.lblNotFound.Text = ClientConfig("9402")
        Me.lblNotFound.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tmrBlank
        '
        Me.tmrBlank.Interval = 4000
        '
        'frmVidHelp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(699, 508)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlNotFound)
        Me.Controls.Add(Me.btnStop)
        Me.Controls.Add(Me.ShockWavePlayer)
        Me.Controls.Add(Me.rbWeb)
        Me.Controls.Add(Me.rbLocal)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.WB)
        Me.Controls.Add(Me.tvMain)
        Me.Name = "frmVidHelp"
        Me.Text = ClientConfig("8706")
        CType(Me.ShockWavePlayer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlNotFound.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
        End If
    End Sub
    Friend WithEvents tvMain As System.Windows.Forms.TreeView
    Friend WithEvents WB As System.Windows.Forms.WebBrowser
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents rbLocal As System.Windows.Forms.RadioButton
    Friend WithEvents rbWeb As System.Windows.Forms.RadioButton
    Friend WithEvents ShockWavePlayer As AxShockwaveFlashObjects.AxShockwaveFlash
    Friend WithEvents btnStop As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents pnlNotFound As System.Windows.Forms.Panel
    Friend WithEvents lblNotFound As System.Windows.Forms.Label
    Public WithEvents tmrBlank As System.Windows.Forms.Timer
End Class
