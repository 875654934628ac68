<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMediaMgr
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMediaMgr))
        Me.mMediaPlyr = New AxWMPLib.AxWindowsMediaPlayer()
        Me.pbxImage1 = New System.Windows.Forms.PictureBox()
        Me.lvMediaFiles = New System.Windows.Forms.ListView()
        Me.chFileName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvPCFiles = New System.Windows.Forms.ListView()
        Me.colPCFileName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btnImportSave = New System.Windows.Forms.Button()
        Me.lblTools = New System.Windows.Forms.Label()
        Me.lblToolID_DescValue = New System.Windows.Forms.Label()
        Me.lblMediaFileList = New System.Windows.Forms.Label()
        Me.lblToolFiles = New System.Windows.Forms.Label()
        Me.ssMediaMgr = New System.Windows.Forms.StatusStrip()
        Me.ssMessage = New System.Windows.Forms.ToolStripStatusLabel()
        Me.llRemovePCMediaFiles = New System.Windows.Forms.LinkLabel()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.lblNowShowing = New System.Windows.Forms.Label()
        Me.btnCheckAllCamera = New System.Windows.Forms.Button()
        Me.llDeleteCameraFiles = New System.Windows.Forms.LinkLabel()
        CType(Me.mMediaPlyr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxImage1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ssMediaMgr.SuspendLayout()
        Me.SuspendLayout()
        '
        'mMediaPlyr
        '
        Me.mMediaPlyr.Enabled = True
        Me.mMediaPlyr.Location = New System.Drawing.Point(0, 293)
        Me.mMediaPlyr.Name = "mMediaPlyr"
        Me.mMediaPlyr.OcxState = CType(resources.GetObject("mMediaPlyr.OcxState"), System.Windows.Forms.AxHost.State)
        Me.mMediaPlyr.Size = New System.Drawing.Size(412, 319)
        Me.mMediaPlyr.TabIndex = 0
        Me.mMediaPlyr.Visible = False
        '
        'pbxImage1
        '
        Me.pbxImage1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pbxImage1.Location = New System.Drawing.Point(265, 293)
        Me.pbxImage1.Name = "pbxImage1"
        Me.pbxImage1.Size = New System.Drawing.Size(412, 319)
        Me.pbxImage1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbxImage1.TabIndex = 1
        Me.pbxImage1.TabStop = False
        '
        'lvMediaFiles
        '
        Me.lvMediaFiles.CheckBoxes = True
        Me.lvMediaFiles.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chFileName})
        Me.lvMediaFiles.FullRowSelect = True
        Me.lvMediaFiles.Location = New System.Drawing.Point(16, 66)
        Me.lvMediaFiles.Name = "lvMediaFiles"
        Me.lvMediaFiles.Size = New System.Drawing.Size(246, 176)
        Me.lvMediaFiles.TabIndex = 2
        Me.lvMediaFiles.UseCompatibleStateImageBehavior = False
        Me.lvMediaFiles.View = System.Windows.Forms.View.Details
        '
        'chFileName
        '
        Me.chFileName.Text = "Media Files"
        Me.chFileName.Width = 240
        '
        'lvPCFiles
        '
        Me.lvPCFiles.CheckBoxes = True
        Me.lvPCFiles.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colPCFileName})
        Me.lvPCFiles.Location = New System.Drawing.Point(431, 66)
        Me.lvPCFiles.MultiSelect = False
        Me.lvPCFiles.Name = "lvPCFiles"
        Me.lvPCFiles.Size = New System.Drawing.Size(246, 176)
        Me.lvPCFiles.TabIndex = 3
        Me.lvPCFiles.UseCompatibleStateImageBehavior = False
        Me.lvPCFiles.View = System.Windows.Forms.View.Details
        '
        'colPCFileName
        '
        Me.colPCFileName.Text = "Tool Files"
        Me.colPCFileName.Width = 240
        '
        'btnImportSave
        '
        Me.btnImportSave.Location = New System.Drawing.Point(303, 116)
        Me.btnImportSave.Name = "btnImportSave"
        Me.btnImportSave.Size = New System.Drawing.Size(88, 65)
        Me.btnImportSave.TabIndex = 4
        Me.btnImportSave.Text = "<= Import <="
        Me.btnImportSave.UseVisualStyleBackColor = True
        '
        'lblTools
        '
        Me.lblTools.AutoSize = True
        Me.lblTools.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTools.Location = New System.Drawing.Point(12, 14)
        Me.lblTools.Name = "lblTools"
        Me.lblTools.Size = New System.Drawing.Size(113, 20)
        Me.lblTools.TabIndex = 5
        Me.lblTools.Text = "Tool Number:"
        '
        'lblToolID_DescValue
        '
        Me.lblToolID_DescValue.AutoSize = True
        Me.lblToolID_DescValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToolID_DescValue.Location = New System.Drawing.Point(131, 14)
        Me.lblToolID_DescValue.Name = "lblToolID_DescValue"
        Me.lblToolID_DescValue.Size = New System.Drawing.Size(278, 24)
        Me.lblToolID_DescValue.TabIndex = 6
        Me.lblToolID_DescValue.Text = "(1-B-Z-10582) 9/32 END MILL INMNDCI"
        '
        'lblMediaFileList
        '
        Me.lblMediaFileList.AutoSize = True
        Me.lblMediaFileList.Location = New System.Drawing.Point(13, 50)
        Me.lblMediaFileList.Name = "lblMediaFileList"
        Me.lblMediaFileList.Size = New System.Drawing.Size(114, 13)
        Me.lblMediaFileList.TabIndex = 7
        Me.lblMediaFileList.Tag = "Camera Files"
        Me.lblMediaFileList.Text = "Camera Files"
        '
        'lblToolFiles
        '
        Me.lblToolFiles.AutoSize = True
        Me.lblToolFiles.Location = New System.Drawing.Point(475, 50)
        Me.lblToolFiles.Name = "lblToolFiles"
        Me.lblToolFiles.Size = New System.Drawing.Size(141, 13)
        Me.lblToolFiles.TabIndex = 8
        Me.lblToolFiles.Tag = "Tool File Archive"
        Me.lblToolFiles.Text = "Tool File Archive"
        '
        'ssMediaMgr
        '
        Me.ssMediaMgr.AutoSize = False
        Me.ssMediaMgr.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ssMessage})
        Me.ssMediaMgr.Location = New System.Drawing.Point(0, 615)
        Me.ssMediaMgr.Name = "ssMediaMgr"
        Me.ssMediaMgr.Size = New System.Drawing.Size(694, 44)
        Me.ssMediaMgr.TabIndex = 9
        Me.ssMediaMgr.Text = "ss"
        Me.ssMediaMgr.Visible = False
        '
        'ssMessage
        '
        Me.ssMessage.Font = New System.Drawing.Font("Segoe UI", 14.0!)
        Me.ssMessage.Name = "ssMessage"
        Me.ssMessage.Size = New System.Drawing.Size(679, 39)
        Me.ssMessage.Spring = True
        Me.ssMessage.Text = "Application Messages..."
        '
        'llRemovePCMediaFiles
        '
        Me.llRemovePCMediaFiles.AutoSize = True
        Me.llRemovePCMediaFiles.Location = New System.Drawing.Point(453, 247)
        Me.llRemovePCMediaFiles.Name = "llRemovePCMediaFiles"
        Me.llRemovePCMediaFiles.Size = New System.Drawing.Size(199, 13)
        Me.llRemovePCMediaFiles.TabIndex = 10
        Me.llRemovePCMediaFiles.TabStop = True
        Me.llRemovePCMediaFiles.Text = "Remove checked files from FENROZA Zone"
        Me.llRemovePCMediaFiles.Visible = False
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(619, 2)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 11
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'lblNowShowing
        '
        Me.lblNowShowing.AutoSize = True
        Me.lblNowShowing.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNowShowing.Location = New System.Drawing.Point(209, 273)
        Me.lblNowShowing.Name = "lblNowShowing"
        Me.lblNowShowing.Size = New System.Drawing.Size(104, 17)
        Me.lblNowShowing.TabIndex = 12
        Me.lblNowShowing.Tag = "Now Showing: "
        Me.lblNowShowing.Text = "Now Showing: "
        '
        'btnCheckAllCamera
        '
        Me.btnCheckAllCamera.Location = New System.Drawing.Point(12, 247)
        Me.btnCheckAllCamera.Name = "btnCheckAllCamera"
        Me.btnCheckAllCamera.Size = New System.Drawing.Size(86, 23)
        Me.btnCheckAllCamera.TabIndex = 13
        Me.btnCheckAllCamera.Text = "Check All"
        Me.btnCheckAllCamera.UseVisualStyleBackColor = True
        '
        'llDeleteCameraFiles
        '
        Me.llDeleteCameraFiles.AutoSize = True
        Me.llDeleteCameraFiles.Location = New System.Drawing.Point(104, 247)
        Me.llDeleteCameraFiles.Name = "llDeleteCameraFiles"
        Me.llDeleteCameraFiles.Size = New System.Drawing.Size(170, 13)
        Me.llDeleteCameraFiles.TabIndex = 14
        Me.llDeleteCameraFiles.TabStop = True
        Me.llDeleteCameraFiles.Text = "Delete checked files from camera"
        Me.llDeleteCameraFiles.Visible = False
        '
        'frmMediaMgr
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(694, 659)
        Me.Controls.Add(Me.llDeleteCameraFiles)
        Me.Controls.Add(Me.btnCheckAllCamera)
        Me.Controls.Add(Me.lblNowShowing)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.llRemovePCMediaFiles)
        Me.Controls.Add(Me.ssMediaMgr)
        Me.Controls.Add(Me.lblToolFiles)
        Me.Controls.Add(Me.lblMediaFileList)
        Me.Controls.Add(Me.lblToolID_DescValue)
        Me.Controls.Add(Me.lblTools)
        Me.Controls.Add(Me.btnImportSave)
        Me.Controls.Add(Me.lvPCFiles)
        Me.Controls.Add(Me.lvMediaFiles)
        Me.Controls.Add(Me.mMediaPlyr)
        Me.Controls.Add(Me.pbxImage1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMediaMgr"
        Me.Text = "FENROZA Zone Media Manager * Version 1.1.5 * 2/26/2019"
        CType(Me.mMediaPlyr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxImage1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ssMediaMgr.ResumeLayout(False)
        Me.ssMediaMgr.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents mMediaPlyr As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents pbxImage1 As System.Windows.Forms.PictureBox
    Friend WithEvents lvMediaFiles As System.Windows.Forms.ListView
    Friend WithEvents lvPCFiles As System.Windows.Forms.ListView
    Friend WithEvents btnImportSave As System.Windows.Forms.Button
    Friend WithEvents lblTools As System.Windows.Forms.Label
    Friend WithEvents lblToolID_DescValue As System.Windows.Forms.Label
    Friend WithEvents lblMediaFileList As System.Windows.Forms.Label
    Friend WithEvents lblToolFiles As System.Windows.Forms.Label
    Friend WithEvents chFileName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colPCFileName As System.Windows.Forms.ColumnHeader
    Friend WithEvents ssMediaMgr As System.Windows.Forms.StatusStrip
    Friend WithEvents ssMessage As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents llRemovePCMediaFiles As System.Windows.Forms.LinkLabel
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lblNowShowing As System.Windows.Forms.Label
    Friend WithEvents btnCheckAllCamera As System.Windows.Forms.Button
    Friend WithEvents llDeleteCameraFiles As System.Windows.Forms.LinkLabel
End Class
