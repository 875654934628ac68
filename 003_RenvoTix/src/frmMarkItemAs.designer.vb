<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Class frmMarkItemAs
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMarkItemAs))
        Me.lvAssets = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cmsToolOptions = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteToolToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.rbCheckedIn = New System.Windows.Forms.RadioButton()
        Me.rbInstalled = New System.Windows.Forms.RadioButton()
        Me.rbConsumed = New System.Windows.Forms.RadioButton()
        Me.rbContaminated = New System.Windows.Forms.RadioButton()
        Me.rbLongTermStorage = New System.Windows.Forms.RadioButton()
        Me.rbCheckedOut = New System.Windows.Forms.RadioButton()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.tsslMessage = New System.Windows.Forms.ToolStripStatusLabel()
        Me.btnDone = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkContaminated = New System.Windows.Forms.CheckBox()
        Me.rbLost = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnSaveInspectionDate = New System.Windows.Forms.Button()
        Me.dtpExpirationDAte = New System.Windows.Forms.DateTimePicker()
        Me.dtpInspectionDate = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.btnSaveReturnDate = New System.Windows.Forms.Button()
        Me.dtpReturnDate = New System.Windows.Forms.DateTimePicker()
        Me.btnStartRFID = New System.Windows.Forms.Button()
        Me.btnScanBarCode = New System.Windows.Forms.Button()
        Me.cmsToolOptions.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'lvAssets
        '
        Me.lvAssets.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lvAssets.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.lvAssets.ContextMenuStrip = Me.cmsToolOptions
        Me.lvAssets.FullRowSelect = True
        Me.lvAssets.Location = New System.Drawing.Point(11, 18)
        Me.lvAssets.Name = "lvAssets"
        Me.lvAssets.Size = New System.Drawing.Size(515, 610)
        Me.lvAssets.TabIndex = 0
        Me.lvAssets.UseCompatibleStateImageBehavior = False
        Me.lvAssets.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Description"
        Me.ColumnHeader1.Width = 225
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Tag"
        Me.ColumnHeader2.Width = 101
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Tool ID"
        Me.ColumnHeader3.Width = 86
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Status"
        Me.ColumnHeader4.Width = 70
        '
        'cmsToolOptions
        '
        Me.cmsToolOptions.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteToolToolStripMenuItem})
        Me.cmsToolOptions.Name = "cmsToolOptions"
        Me.cmsToolOptions.Size = New System.Drawing.Size(135, 26)
        Me.cmsToolOptions.Text = "Delete Tool"
        '
        'DeleteToolToolStripMenuItem
        '
        Me.DeleteToolToolStripMenuItem.Name = "DeleteToolToolStripMenuItem"
        Me.DeleteToolToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.DeleteToolToolStripMenuItem.Text = "Delete Tool"
        '
        'rbCheckedIn
        '
        Me.rbCheckedIn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbCheckedIn.AutoSize = True
        Me.rbCheckedIn.Location = New System.Drawing.Point(15, 20)
        Me.rbCheckedIn.Name = "rbCheckedIn"
        Me.rbCheckedIn.Size = New System.Drawing.Size(80, 17)
        Me.rbCheckedIn.TabIndex = 1
        Me.rbCheckedIn.TabStop = True
        Me.rbCheckedIn.Text = "Checked In"
        Me.rbCheckedIn.UseVisualStyleBackColor = True
        '
        'rbInstalled
        '
        Me.rbInstalled.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbInstalled.AutoSize = True
        Me.rbInstalled.Location = New System.Drawing.Point(15, 112)
        Me.rbInstalled.Name = "rbInstalled"
        Me.rbInstalled.Size = New System.Drawing.Size(64, 17)
        Me.rbInstalled.TabIndex = 3
        Me.rbInstalled.TabStop = True
        Me.rbInstalled.Text = "Installed"
        Me.rbInstalled.UseVisualStyleBackColor = True
        '
        'rbConsumed
        '
        Me.rbConsumed.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbConsumed.AutoSize = True
        Me.rbConsumed.Location = New System.Drawing.Point(15, 89)
        Me.rbConsumed.Name = "rbConsumed"
        Me.rbConsumed.Size = New System.Drawing.Size(75, 17)
        Me.rbConsumed.TabIndex = 4
        Me.rbConsumed.TabStop = True
        Me.rbConsumed.Text = "Consumed"
        Me.rbConsumed.UseVisualStyleBackColor = True
        '
        'rbContaminated
        '
        Me.rbContaminated.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbContaminated.AutoSize = True
        Me.rbContaminated.Location = New System.Drawing.Point(41, 158)
        Me.rbContaminated.Name = "rbContaminated"
        Me.rbContaminated.Size = New System.Drawing.Size(90, 17)
        Me.rbContaminated.TabIndex = 5
        Me.rbContaminated.TabStop = True
        Me.rbContaminated.Text = "Contaminated"
        Me.rbContaminated.UseVisualStyleBackColor = True
        Me.rbContaminated.Visible = False
        '
        'rbLongTermStorage
        '
        Me.rbLongTermStorage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbLongTermStorage.AutoSize = True
        Me.rbLongTermStorage.Location = New System.Drawing.Point(15, 66)
        Me.rbLongTermStorage.Name = "rbLongTermStorage"
        Me.rbLongTermStorage.Size = New System.Drawing.Size(116, 17)
        Me.rbLongTermStorage.TabIndex = 6
        Me.rbLongTermStorage.TabStop = True
        Me.rbLongTermStorage.Text = "Long Term Storage"
        Me.rbLongTermStorage.UseVisualStyleBackColor = True
        '
        'rbCheckedOut
        '
        Me.rbCheckedOut.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbCheckedOut.AutoSize = True
        Me.rbCheckedOut.Location = New System.Drawing.Point(15, 43)
        Me.rbCheckedOut.Name = "rbCheckedOut"
        Me.rbCheckedOut.Size = New System.Drawing.Size(88, 17)
        Me.rbCheckedOut.TabIndex = 7
        Me.rbCheckedOut.TabStop = True
        Me.rbCheckedOut.Text = "Checked Out"
        Me.rbCheckedOut.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(19, 211)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(90, 29)
        Me.btnSave.TabIndex = 8
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'StatusStrip
        '
        Me.StatusStrip.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsslMessage})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 644)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(694, 25)
        Me.StatusStrip.TabIndex = 22
        Me.StatusStrip.Text = "StatusStrip1"
        '
        'tsslMessage
        '
        Me.tsslMessage.Name = "tsslMessage"
        Me.tsslMessage.Size = New System.Drawing.Size(679, 20)
        Me.tsslMessage.Spring = True
        Me.tsslMessage.Text = "Ready"
        '
        'btnDone
        '
        Me.btnDone.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDone.Location = New System.Drawing.Point(576, 606)
        Me.btnDone.Name = "btnDone"
        Me.btnDone.Size = New System.Drawing.Size(87, 35)
        Me.btnDone.TabIndex = 23
        Me.btnDone.Text = "Done"
        Me.btnDone.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.chkContaminated)
        Me.GroupBox1.Controls.Add(Me.rbLost)
        Me.GroupBox1.Controls.Add(Me.rbLongTermStorage)
        Me.GroupBox1.Controls.Add(Me.rbCheckedIn)
        Me.GroupBox1.Controls.Add(Me.rbInstalled)
        Me.GroupBox1.Controls.Add(Me.btnSave)
        Me.GroupBox1.Controls.Add(Me.rbConsumed)
        Me.GroupBox1.Controls.Add(Me.rbCheckedOut)
        Me.GroupBox1.Controls.Add(Me.rbContaminated)
        Me.GroupBox1.Location = New System.Drawing.Point(545, 18)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(137, 255)
        Me.GroupBox1.TabIndex = 24
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Mark Tool(s) As"
        '
        'chkContaminated
        '
        Me.chkContaminated.AutoSize = True
        Me.chkContaminated.Location = New System.Drawing.Point(15, 181)
        Me.chkContaminated.Name = "chkContaminated"
        Me.chkContaminated.Size = New System.Drawing.Size(91, 17)
        Me.chkContaminated.TabIndex = 10
        Me.chkContaminated.Text = "Contaminated"
        Me.chkContaminated.UseVisualStyleBackColor = True
        '
        'rbLost
        '
        Me.rbLost.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbLost.AutoSize = True
        Me.rbLost.Location = New System.Drawing.Point(15, 135)
        Me.rbLost.Name = "rbLost"
        Me.rbLost.Size = New System.Drawing.Size(45, 17)
        Me.rbLost.TabIndex = 9
        Me.rbLost.TabStop = True
        Me.rbLost.Text = "Lost"
        Me.rbLost.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.btnSaveInspectionDate)
        Me.GroupBox2.Controls.Add(Me.dtpExpirationDAte)
        Me.GroupBox2.Controls.Add(Me.dtpInspectionDate)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Location = New System.Drawing.Point(549, 279)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(133, 154)
        Me.GroupBox2.TabIndex = 25
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Calibration Schedule"
        '
        'btnSaveInspectionDate
        '
        Me.btnSaveInspectionDate.Location = New System.Drawing.Point(27, 119)
        Me.btnSaveInspectionDate.Name = "btnSaveInspectionDate"
        Me.btnSaveInspectionDate.Size = New System.Drawing.Size(75, 23)
        Me.btnSaveInspectionDate.TabIndex = 4
        Me.btnSaveInspectionDate.Text = "Save"
        Me.btnSaveInspectionDate.UseVisualStyleBackColor = True
        '
        'dtpExpirationDAte
        '
        Me.dtpExpirationDAte.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpExpirationDAte.Location = New System.Drawing.Point(6, 83)
        Me.dtpExpirationDAte.Name = "dtpExpirationDAte"
        Me.dtpExpirationDAte.Size = New System.Drawing.Size(108, 20)
        Me.dtpExpirationDAte.TabIndex = 3
        '
        'dtpInspectionDate
        '
        Me.dtpInspectionDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpInspectionDate.Location = New System.Drawing.Point(6, 36)
        Me.dtpInspectionDate.Name = "dtpInspectionDate"
        Me.dtpInspectionDate.Size = New System.Drawing.Size(108, 20)
        Me.dtpInspectionDate.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(11, 67)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(79, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Expiration Date"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Inspection Date"
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.btnSaveReturnDate)
        Me.GroupBox3.Controls.Add(Me.dtpReturnDate)
        Me.GroupBox3.Location = New System.Drawing.Point(549, 439)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(132, 85)
        Me.GroupBox3.TabIndex = 26
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Expected Return Date"
        '
        'btnSaveReturnDate
        '
        Me.btnSaveReturnDate.Location = New System.Drawing.Point(27, 56)
        Me.btnSaveReturnDate.Name = "btnSaveReturnDate"
        Me.btnSaveReturnDate.Size = New System.Drawing.Size(75, 23)
        Me.btnSaveReturnDate.TabIndex = 1
        Me.btnSaveReturnDate.Text = "Save"
        Me.btnSaveReturnDate.UseVisualStyleBackColor = True
        '
        'dtpReturnDate
        '
        Me.dtpReturnDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpReturnDate.Location = New System.Drawing.Point(12, 19)
        Me.dtpReturnDate.Name = "dtpReturnDate"
        Me.dtpReturnDate.Size = New System.Drawing.Size(108, 20)
        Me.dtpReturnDate.TabIndex = 0
        '
        'btnStartRFID
        '
        Me.btnStartRFID.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnStartRFID.Location = New System.Drawing.Point(575, 530)
        Me.btnStartRFID.Name = "btnStartRFID"
        Me.btnStartRFID.Size = New System.Drawing.Size(88, 31)
        Me.btnStartRFID.TabIndex = 27
        Me.btnStartRFID.Text = "Start RFID"
        Me.btnStartRFID.UseVisualStyleBackColor = True
        Me.btnStartRFID.Visible = False
        '
        'btnScanBarCode
        '
        Me.btnScanBarCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnScanBarCode.Location = New System.Drawing.Point(576, 567)
        Me.btnScanBarCode.Name = "btnScanBarCode"
        Me.btnScanBarCode.Size = New System.Drawing.Size(87, 33)
        Me.btnScanBarCode.TabIndex = 28
        Me.btnScanBarCode.Text = "Scan Barcode"
        Me.btnScanBarCode.UseVisualStyleBackColor = True
        Me.btnScanBarCode.Visible = False
        '
        'frmMarkItemAs
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(694, 669)
        Me.Controls.Add(Me.btnScanBarCode)
        Me.Controls.Add(Me.btnStartRFID)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnDone)
        Me.Controls.Add(Me.StatusStrip)
        Me.Controls.Add(Me.lvAssets)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMarkItemAs"
        Me.Text = "Mark Tool(s) As"
        Me.cmsToolOptions.ResumeLayout(False)
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lvAssets As System.Windows.Forms.ListView
    Friend WithEvents rbCheckedIn As System.Windows.Forms.RadioButton
    Friend WithEvents rbInstalled As System.Windows.Forms.RadioButton
    Friend WithEvents rbConsumed As System.Windows.Forms.RadioButton
    Friend WithEvents rbContaminated As System.Windows.Forms.RadioButton
    Friend WithEvents rbLongTermStorage As System.Windows.Forms.RadioButton
    Friend WithEvents rbCheckedOut As System.Windows.Forms.RadioButton
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents tsslMessage As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents btnDone As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSaveInspectionDate As System.Windows.Forms.Button
    Friend WithEvents dtpExpirationDAte As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpInspectionDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSaveReturnDate As System.Windows.Forms.Button
    Friend WithEvents dtpReturnDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents rbLost As System.Windows.Forms.RadioButton
    Friend WithEvents btnStartRFID As System.Windows.Forms.Button
    Friend WithEvents chkContaminated As System.Windows.Forms.CheckBox
    Friend WithEvents cmsToolOptions As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DeleteToolToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnScanBarCode As System.Windows.Forms.Button
End Class
