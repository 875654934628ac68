<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmActivityLog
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmActivityLog))
        Me.lvActivityLog = New System.Windows.Forms.ListView()
        Me.colStation = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colZone = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colTime = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colWorkGroup = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colEmployee = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colToolID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colDescription = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colAction = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colDisposition = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colQty = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colRemarks = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtNewRemark = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnDone = New System.Windows.Forms.Button()
        Me.NotifyARLog = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.lblLogRecCnt = New System.Windows.Forms.Label()
        Me.gbLogRec = New System.Windows.Forms.GroupBox()
        Me.lblDispo = New System.Windows.Forms.Label()
        Me.lblRemarksValu = New System.Windows.Forms.Label()
        Me.lblRemarks = New System.Windows.Forms.Label()
        Me.lblQty = New System.Windows.Forms.Label()
        Me.lblAction = New System.Windows.Forms.Label()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.lblToolID = New System.Windows.Forms.Label()
        Me.lblEmployee = New System.Windows.Forms.Label()
        Me.lblZone = New System.Windows.Forms.Label()
        Me.lblWorkGroup = New System.Windows.Forms.Label()
        Me.lblTime = New System.Windows.Forms.Label()
        Me.lblStation = New System.Windows.Forms.Label()
        Me.lblCharsLeft = New System.Windows.Forms.Label()
        Me.gbLogRec.SuspendLayout()
        Me.SuspendLayout()
        '
        'lvActivityLog
        '
        Me.lvActivityLog.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvActivityLog.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colStation, Me.colZone, Me.colTime, Me.colWorkGroup, Me.colEmployee, Me.colToolID, Me.colDescription, Me.colAction, Me.colDisposition, Me.colQty, Me.colRemarks})
        Me.lvActivityLog.FullRowSelect = True
        Me.lvActivityLog.Location = New System.Drawing.Point(12, 21)
        Me.lvActivityLog.MultiSelect = False
        Me.lvActivityLog.Name = "lvActivityLog"
        Me.lvActivityLog.Size = New System.Drawing.Size(1061, 341)
        Me.lvActivityLog.TabIndex = 0
        Me.lvActivityLog.UseCompatibleStateImageBehavior = False
        Me.lvActivityLog.View = System.Windows.Forms.View.Details
        '
        'colStation
        '
        Me.colStation.Text = "Station"
        '
        'colZone
        '
        Me.colZone.Text = "Zone"
        '
        'colTime
        '
        Me.colTime.Text = "Date/Time"
        Me.colTime.Width = 100
        '
        'colWorkGroup
        '
        Me.colWorkGroup.Text = "Work Group"
        Me.colWorkGroup.Width = 80
        '
        'colEmployee
        '
        Me.colEmployee.Text = "Employee"
        Me.colEmployee.Width = 150
        '
        'colToolID
        '
        Me.colToolID.Text = "Tool Id"
        Me.colToolID.Width = 100
        '
        'colDescription
        '
        Me.colDescription.Text = "Desc"
        Me.colDescription.Width = 150
        '
        'colAction
        '
        Me.colAction.Text = "Action"
        '
        'colDisposition
        '
        Me.colDisposition.Text = "Dispo"
        '
        'colQty
        '
        Me.colQty.Text = "Qty"
        Me.colQty.Width = 40
        '
        'colRemarks
        '
        Me.colRemarks.Text = "Remarks"
        Me.colRemarks.Width = 200
        '
        'txtNewRemark
        '
        Me.txtNewRemark.Location = New System.Drawing.Point(566, 447)
        Me.txtNewRemark.MaxLength = 250
        Me.txtNewRemark.Multiline = True
        Me.txtNewRemark.Name = "txtNewRemark"
        Me.txtNewRemark.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNewRemark.Size = New System.Drawing.Size(334, 188)
        Me.txtNewRemark.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(566, 431)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(102, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Enter New Remark:"
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(929, 512)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(99, 50)
        Me.btnSave.TabIndex = 3
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnDone
        '
        Me.btnDone.Location = New System.Drawing.Point(929, 585)
        Me.btnDone.Name = "btnDone"
        Me.btnDone.Size = New System.Drawing.Size(99, 50)
        Me.btnDone.TabIndex = 4
        Me.btnDone.Text = "Close"
        Me.btnDone.UseVisualStyleBackColor = True
        '
        'NotifyARLog
        '
        Me.NotifyARLog.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.NotifyARLog.Icon = CType(resources.GetObject("NotifyARLog.Icon"), System.Drawing.Icon)
        Me.NotifyARLog.Text = "Activity Record Log"
        Me.NotifyARLog.Visible = True
        '
        'lblLogRecCnt
        '
        Me.lblLogRecCnt.AutoSize = True
        Me.lblLogRecCnt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLogRecCnt.Location = New System.Drawing.Point(12, 365)
        Me.lblLogRecCnt.Name = "lblLogRecCnt"
        Me.lblLogRecCnt.Size = New System.Drawing.Size(103, 15)
        Me.lblLogRecCnt.TabIndex = 5
        Me.lblLogRecCnt.Tag = "Records:"
        Me.lblLogRecCnt.Text = "Records: 0"
        '
        'gbLogRec
        '
        Me.gbLogRec.Controls.Add(Me.lblDispo)
        Me.gbLogRec.Controls.Add(Me.lblRemarksValu)
        Me.gbLogRec.Controls.Add(Me.lblRemarks)
        Me.gbLogRec.Controls.Add(Me.lblQty)
        Me.gbLogRec.Controls.Add(Me.lblAction)
        Me.gbLogRec.Controls.Add(Me.lblDescription)
        Me.gbLogRec.Controls.Add(Me.lblToolID)
        Me.gbLogRec.Controls.Add(Me.lblEmployee)
        Me.gbLogRec.Controls.Add(Me.lblZone)
        Me.gbLogRec.Controls.Add(Me.lblWorkGroup)
        Me.gbLogRec.Controls.Add(Me.lblTime)
        Me.gbLogRec.Controls.Add(Me.lblStation)
        Me.gbLogRec.Location = New System.Drawing.Point(12, 398)
        Me.gbLogRec.Name = "gbLogRec"
        Me.gbLogRec.Size = New System.Drawing.Size(531, 237)
        Me.gbLogRec.TabIndex = 6
        Me.gbLogRec.TabStop = False
        Me.gbLogRec.Text = "Selected Log Record"
        '
        'lblDispo
        '
        Me.lblDispo.AutoSize = True
        Me.lblDispo.Location = New System.Drawing.Point(21, 105)
        Me.lblDispo.Name = "lblDispo"
        Me.lblDispo.Size = New System.Drawing.Size(64, 13)
        Me.lblDispo.TabIndex = 11
        Me.lblDispo.Tag = "Dispo:"
        Me.lblDispo.Text = "Dispo:"
        '
        'lblRemarksValu
        '
        Me.lblRemarksValu.Location = New System.Drawing.Point(80, 133)
        Me.lblRemarksValu.Name = "lblRemarksValu"
        Me.lblRemarksValu.Size = New System.Drawing.Size(389, 86)
        Me.lblRemarksValu.TabIndex = 10
        Me.lblRemarksValu.Tag = ""
        '
        'lblRemarks
        '
        Me.lblRemarks.AutoSize = True
        Me.lblRemarks.Location = New System.Drawing.Point(19, 133)
        Me.lblRemarks.Name = "lblRemarks"
        Me.lblRemarks.Size = New System.Drawing.Size(55, 13)
        Me.lblRemarks.TabIndex = 9
        Me.lblRemarks.Tag = "Remarks:"
        Me.lblRemarks.Text = "Remarks:"
        '
        'lblQty
        '
        Me.lblQty.AutoSize = True
        Me.lblQty.Location = New System.Drawing.Point(426, 105)
        Me.lblQty.Name = "lblQty"
        Me.lblQty.Size = New System.Drawing.Size(29, 13)
        Me.lblQty.TabIndex = 8
        Me.lblQty.Tag = "Qty:"
        Me.lblQty.Text = "Qty:"
        '
        'lblAction
        '
        Me.lblAction.AutoSize = True
        Me.lblAction.Location = New System.Drawing.Point(265, 105)
        Me.lblAction.Name = "lblAction"
        Me.lblAction.Size = New System.Drawing.Size(43, 13)
        Me.lblAction.TabIndex = 7
        Me.lblAction.Tag = "Action:"
        Me.lblAction.Text = "Action:"
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Location = New System.Drawing.Point(19, 85)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(66, 13)
        Me.lblDescription.TabIndex = 6
        Me.lblDescription.Tag = "Description:"
        Me.lblDescription.Text = "Description:"
        '
        'lblToolID
        '
        Me.lblToolID.AutoSize = True
        Me.lblToolID.Location = New System.Drawing.Point(265, 65)
        Me.lblToolID.Name = "lblToolID"
        Me.lblToolID.Size = New System.Drawing.Size(48, 13)
        Me.lblToolID.TabIndex = 5
        Me.lblToolID.Tag = "Tool ID:"
        Me.lblToolID.Text = "Tool ID:"
        '
        'lblEmployee
        '
        Me.lblEmployee.AutoSize = True
        Me.lblEmployee.Location = New System.Drawing.Point(19, 65)
        Me.lblEmployee.Name = "lblEmployee"
        Me.lblEmployee.Size = New System.Drawing.Size(59, 13)
        Me.lblEmployee.TabIndex = 4
        Me.lblEmployee.Tag = "Employee:"
        Me.lblEmployee.Text = "Employee:"
        '
        'lblZone
        '
        Me.lblZone.AutoSize = True
        Me.lblZone.Location = New System.Drawing.Point(265, 25)
        Me.lblZone.Name = "lblZone"
        Me.lblZone.Size = New System.Drawing.Size(38, 13)
        Me.lblZone.TabIndex = 3
        Me.lblZone.Tag = "Zone:"
        Me.lblZone.Text = "Zone:"
        '
        'lblWorkGroup
        '
        Me.lblWorkGroup.AutoSize = True
        Me.lblWorkGroup.Location = New System.Drawing.Point(265, 45)
        Me.lblWorkGroup.Name = "lblWorkGroup"
        Me.lblWorkGroup.Size = New System.Drawing.Size(71, 13)
        Me.lblWorkGroup.TabIndex = 2
        Me.lblWorkGroup.Tag = "Work Group:"
        Me.lblWorkGroup.Text = "Work Group:"
        '
        'lblTime
        '
        Me.lblTime.AutoSize = True
        Me.lblTime.Location = New System.Drawing.Point(19, 45)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(33, 13)
        Me.lblTime.TabIndex = 1
        Me.lblTime.Tag = "Time:"
        Me.lblTime.Text = "Time:"
        '
        'lblStation
        '
        Me.lblStation.AutoSize = True
        Me.lblStation.Location = New System.Drawing.Point(19, 25)
        Me.lblStation.Name = "lblStation"
        Me.lblStation.Size = New System.Drawing.Size(46, 13)
        Me.lblStation.TabIndex = 0
        Me.lblStation.Tag = "Station:"
        Me.lblStation.Text = "Station:"
        '
        'lblCharsLeft
        '
        Me.lblCharsLeft.AutoSize = True
        Me.lblCharsLeft.Location = New System.Drawing.Point(724, 431)
        Me.lblCharsLeft.Name = "lblCharsLeft"
        Me.lblCharsLeft.Size = New System.Drawing.Size(117, 13)
        Me.lblCharsLeft.TabIndex = 7
        Me.lblCharsLeft.Tag = "Chars Left:"
        Me.lblCharsLeft.Text = "Chars Left:"
        '
        'frmActivityLog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1085, 662)
        Me.Controls.Add(Me.lblCharsLeft)
        Me.Controls.Add(Me.gbLogRec)
        Me.Controls.Add(Me.lblLogRecCnt)
        Me.Controls.Add(Me.btnDone)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtNewRemark)
        Me.Controls.Add(Me.lvActivityLog)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmActivityLog"
        Me.Text = "Activity Record Log"
        Me.gbLogRec.ResumeLayout(False)
        Me.gbLogRec.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lvActivityLog As System.Windows.Forms.ListView
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents colStation As System.Windows.Forms.ColumnHeader
    Friend WithEvents colZone As System.Windows.Forms.ColumnHeader
    Friend WithEvents colTime As System.Windows.Forms.ColumnHeader
    Friend WithEvents colWorkGroup As System.Windows.Forms.ColumnHeader
    Friend WithEvents colEmployee As System.Windows.Forms.ColumnHeader
    Friend WithEvents colToolID As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDescription As System.Windows.Forms.ColumnHeader
    Friend WithEvents colAction As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDisposition As System.Windows.Forms.ColumnHeader
    Friend WithEvents colQty As System.Windows.Forms.ColumnHeader
    Friend WithEvents colRemarks As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtNewRemark As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnDone As System.Windows.Forms.Button
    Friend WithEvents NotifyARLog As System.Windows.Forms.NotifyIcon
    Friend WithEvents lblLogRecCnt As System.Windows.Forms.Label
    Friend WithEvents gbLogRec As System.Windows.Forms.GroupBox
    Friend WithEvents lblRemarks As System.Windows.Forms.Label
    Friend WithEvents lblQty As System.Windows.Forms.Label
    Friend WithEvents lblAction As System.Windows.Forms.Label
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents lblToolID As System.Windows.Forms.Label
    Friend WithEvents lblEmployee As System.Windows.Forms.Label
    Friend WithEvents lblZone As System.Windows.Forms.Label
    Friend WithEvents lblWorkGroup As System.Windows.Forms.Label
    Friend WithEvents lblTime As System.Windows.Forms.Label
    Friend WithEvents lblStation As System.Windows.Forms.Label
    Friend WithEvents lblRemarksValu As System.Windows.Forms.Label
    Friend WithEvents lblCharsLeft As System.Windows.Forms.Label
    Friend WithEvents lblDispo As System.Windows.Forms.Label
End Class
