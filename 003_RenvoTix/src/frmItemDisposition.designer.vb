<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmItemDisposition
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmItemDisposition))
        Me.lblItemCODispoisition = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSaveClose = New System.Windows.Forms.Button()
        Me.lblQty = New System.Windows.Forms.Label()
        Me.lblDisposition = New System.Windows.Forms.Label()
        Me.lblRemark = New System.Windows.Forms.Label()
        Me.txtConsumed = New System.Windows.Forms.TextBox()
        Me.lblConsumed = New System.Windows.Forms.Label()
        Me.nudConsumed = New System.Windows.Forms.NumericUpDown()
        Me.txtInstalled = New System.Windows.Forms.TextBox()
        Me.lblInstalled = New System.Windows.Forms.Label()
        Me.nudInstalled = New System.Windows.Forms.NumericUpDown()
        Me.txtLost = New System.Windows.Forms.TextBox()
        Me.lblLost = New System.Windows.Forms.Label()
        Me.nudLost = New System.Windows.Forms.NumericUpDown()
        Me.txtRemoved = New System.Windows.Forms.TextBox()
        Me.lblRemoved = New System.Windows.Forms.Label()
        Me.nudRemoved = New System.Windows.Forms.NumericUpDown()
        Me.txtUnknown = New System.Windows.Forms.TextBox()
        Me.lblUnknown = New System.Windows.Forms.Label()
        Me.nudUnknown = New System.Windows.Forms.NumericUpDown()
        Me.lblTotQtyValue = New System.Windows.Forms.Label()
        Me.lblTotalQty = New System.Windows.Forms.Label()
        Me.lblMaxQty = New System.Windows.Forms.Label()
        CType(Me.nudConsumed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudInstalled, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudLost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudRemoved, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudUnknown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblItemCODispoisition
        '
        Me.lblItemCODispoisition.AutoSize = True
        Me.lblItemCODispoisition.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItemCODispoisition.Location = New System.Drawing.Point(133, 18)
        Me.lblItemCODispoisition.Name = "lblItemCODispoisition"
        Me.lblItemCODispoisition.Size = New System.Drawing.Size(202, 20)
        Me.lblItemCODispoisition.TabIndex = 0
        Me.lblItemCODispoisition.Text = ""
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(393, 151)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 41)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "â"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSaveClose
        '
        Me.btnSaveClose.Location = New System.Drawing.Point(393, 209)
        Me.btnSaveClose.Name = "btnSaveClose"
        Me.btnSaveClose.Size = New System.Drawing.Size(75, 41)
        Me.btnSaveClose.TabIndex = 2
        Me.btnSaveClose.Text = "âï¸"
        Me.btnSaveClose.UseVisualStyleBackColor = True
        '
        'lblQty
        '
        Me.lblQty.AutoSize = True
        Me.lblQty.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQty.Location = New System.Drawing.Point(32, 44)
        Me.lblQty.Name = "lblQty"
        Me.lblQty.Size = New System.Drawing.Size(27, 15)
        Me.lblQty.TabIndex = 3
        Me.lblQty.Text = "Qty"
        '
        'lblDisposition
        '
        Me.lblDisposition.AutoSize = True
        Me.lblDisposition.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisposition.Location = New System.Drawing.Point(77, 44)
        Me.lblDisposition.Name = "lblDisposition"
        Me.lblDisposition.Size = New System.Drawing.Size(79, 15)
        Me.lblDisposition.TabIndex = 4
        Me.lblDisposition.Text = ""
        '
        'lblRemark
        '
        Me.lblRemark.AutoSize = True
        Me.lblRemark.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark.Location = New System.Drawing.Point(190, 44)
        Me.lblRemark.Name = "lblRemark"
        Me.lblRemark.Size = New System.Drawing.Size(57, 15)
        Me.lblRemark.TabIndex = 5
        Me.lblRemark.Text = "Remark"
        '
        'txtConsumed
        '
        Me.txtConsumed.AcceptsReturn = True
        Me.txtConsumed.Location = New System.Drawing.Point(184, 74)
        Me.txtConsumed.Multiline = True
        Me.txtConsumed.Name = "txtConsumed"
        Me.txtConsumed.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtConsumed.Size = New System.Drawing.Size(193, 20)
        Me.txtConsumed.TabIndex = 11
        '
        'lblConsumed
        '
        Me.lblConsumed.AutoSize = True
        Me.lblConsumed.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConsumed.Location = New System.Drawing.Point(77, 75)
        Me.lblConsumed.Name = "lblConsumed"
        Me.lblConsumed.Size = New System.Drawing.Size(67, 15)
        Me.lblConsumed.TabIndex = 10
        Me.lblConsumed.Text = "Consumed"
        '
        'nudConsumed
        '
        Me.nudConsumed.Location = New System.Drawing.Point(21, 73)
        Me.nudConsumed.Name = "nudConsumed"
        Me.nudConsumed.Size = New System.Drawing.Size(50, 20)
        Me.nudConsumed.TabIndex = 9
        '
        'txtInstalled
        '
        Me.txtInstalled.AcceptsReturn = True
        Me.txtInstalled.Location = New System.Drawing.Point(184, 103)
        Me.txtInstalled.Multiline = True
        Me.txtInstalled.Name = "txtInstalled"
        Me.txtInstalled.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtInstalled.Size = New System.Drawing.Size(193, 20)
        Me.txtInstalled.TabIndex = 14
        '
        'lblInstalled
        '
        Me.lblInstalled.AutoSize = True
        Me.lblInstalled.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInstalled.Location = New System.Drawing.Point(77, 104)
        Me.lblInstalled.Name = "lblInstalled"
        Me.lblInstalled.Size = New System.Drawing.Size(53, 15)
        Me.lblInstalled.TabIndex = 13
        Me.lblInstalled.Text = "Installed"
        '
        'nudInstalled
        '
        Me.nudInstalled.Location = New System.Drawing.Point(21, 102)
        Me.nudInstalled.Name = "nudInstalled"
        Me.nudInstalled.Size = New System.Drawing.Size(50, 20)
        Me.nudInstalled.TabIndex = 12
        '
        'txtLost
        '
        Me.txtLost.AcceptsReturn = True
        Me.txtLost.Location = New System.Drawing.Point(184, 131)
        Me.txtLost.Multiline = True
        Me.txtLost.Name = "txtLost"
        Me.txtLost.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtLost.Size = New System.Drawing.Size(193, 20)
        Me.txtLost.TabIndex = 17
        '
        'lblLost
        '
        Me.lblLost.AutoSize = True
        Me.lblLost.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLost.Location = New System.Drawing.Point(77, 132)
        Me.lblLost.Name = "lblLost"
        Me.lblLost.Size = New System.Drawing.Size(30, 15)
        Me.lblLost.TabIndex = 16
        Me.lblLost.Text = "Lost"
        '
        'nudLost
        '
        Me.nudLost.Location = New System.Drawing.Point(21, 130)
        Me.nudLost.Name = "nudLost"
        Me.nudLost.Size = New System.Drawing.Size(50, 20)
        Me.nudLost.TabIndex = 15
        '
        'txtRemoved
        '
        Me.txtRemoved.AcceptsReturn = True
        Me.txtRemoved.Location = New System.Drawing.Point(184, 157)
        Me.txtRemoved.Multiline = True
        Me.txtRemoved.Name = "txtRemoved"
        Me.txtRemoved.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRemoved.Size = New System.Drawing.Size(193, 20)
        Me.txtRemoved.TabIndex = 20
        '
        'lblRemoved
        '
        Me.lblRemoved.AutoSize = True
        Me.lblRemoved.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemoved.Location = New System.Drawing.Point(77, 158)
        Me.lblRemoved.Name = "lblRemoved"
        Me.lblRemoved.Size = New System.Drawing.Size(60, 15)
        Me.lblRemoved.TabIndex = 19
        Me.lblRemoved.Text = "Removed"
        '
        'nudRemoved
        '
        Me.nudRemoved.Location = New System.Drawing.Point(21, 156)
        Me.nudRemoved.Name = "nudRemoved"
        Me.nudRemoved.Size = New System.Drawing.Size(50, 20)
        Me.nudRemoved.TabIndex = 18
        '
        'txtUnknown
        '
        Me.txtUnknown.AcceptsReturn = True
        Me.txtUnknown.Location = New System.Drawing.Point(184, 183)
        Me.txtUnknown.Multiline = True
        Me.txtUnknown.Name = "txtUnknown"
        Me.txtUnknown.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtUnknown.Size = New System.Drawing.Size(193, 20)
        Me.txtUnknown.TabIndex = 23
        '
        'lblUnknown
        '
        Me.lblUnknown.AutoSize = True
        Me.lblUnknown.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnknown.Location = New System.Drawing.Point(77, 182)
        Me.lblUnknown.Name = "lblUnknown"
        Me.lblUnknown.Size = New System.Drawing.Size(59, 15)
        Me.lblUnknown.TabIndex = 22
        Me.lblUnknown.Text = "Unknown"
        '
        'nudUnknown
        '
        Me.nudUnknown.Location = New System.Drawing.Point(21, 182)
        Me.nudUnknown.Name = "nudUnknown"
        Me.nudUnknown.Size = New System.Drawing.Size(50, 20)
        Me.nudUnknown.TabIndex = 21
        '
        'lblTotQtyValue
        '
        Me.lblTotQtyValue.AutoSize = True
        Me.lblTotQtyValue.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotQtyValue.Location = New System.Drawing.Point(18, 235)
        Me.lblTotQtyValue.Name = "lblTotQtyValue"
        Me.lblTotQtyValue.Size = New System.Drawing.Size(31, 15)
        Me.lblTotQtyValue.TabIndex = 24
        Me.lblTotQtyValue.Text = "120"
        '
        'lblTotalQty
        '
        Me.lblTotalQty.AutoSize = True
        Me.lblTotalQty.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalQty.Location = New System.Drawing.Point(77, 235)
        Me.lblTotalQty.Name = "lblTotalQty"
        Me.lblTotalQty.Size = New System.Drawing.Size(54, 15)
        Me.lblTotalQty.TabIndex = 25
        Me.lblTotalQty.Text = "sum of qty"
        '
        'lblMaxQty
        '
        Me.lblMaxQty.AutoSize = True
        Me.lblMaxQty.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxQty.Location = New System.Drawing.Point(165, 235)
        Me.lblMaxQty.Name = "lblMaxQty"
        Me.lblMaxQty.Size = New System.Drawing.Size(63, 15)
        Me.lblMaxQty.TabIndex = 26
        Me.lblMaxQty.Text = "max total: 4"
        '
        'frmItemDisposition
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(480, 262)
        Me.Controls.Add(Me.lblMaxQty)
        Me.Controls.Add(Me.lblTotalQty)
        Me.Controls.Add(Me.lblTotQtyValue)
        Me.Controls.Add(Me.txtUnknown)
        Me.Controls.Add(Me.lblUnknown)
        Me.Controls.Add(Me.nudUnknown)
        Me.Controls.Add(Me.txtRemoved)
        Me.Controls.Add(Me.lblRemoved)
        Me.Controls.Add(Me.nudRemoved)
        Me.Controls.Add(Me.txtLost)
        Me.Controls.Add(Me.lblLost)
        Me.Controls.Add(Me.nudLost)
        Me.Controls.Add(Me.txtInstalled)
        Me.Controls.Add(Me.lblInstalled)
        Me.Controls.Add(Me.nudInstalled)
        Me.Controls.Add(Me.txtConsumed)
        Me.Controls.Add(Me.lblConsumed)
        Me.Controls.Add(Me.nudConsumed)
        Me.Controls.Add(Me.lblRemark)
        Me.Controls.Add(Me.lblDisposition)
        Me.Controls.Add(Me.lblQty)
        Me.Controls.Add(Me.btnSaveClose)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblItemCODispoisition)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmItemDisposition"
        Me.Text = ""
        CType(Me.nudConsumed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudInstalled, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudLost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudRemoved, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudUnknown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblItemCODispoisition As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSaveClose As System.Windows.Forms.Button
    Friend WithEvents lblQty As System.Windows.Forms.Label
    Friend WithEvents lblDisposition As System.Windows.Forms.Label
    Friend WithEvents lblRemark As System.Windows.Forms.Label
    Friend WithEvents txtConsumed As System.Windows.Forms.TextBox
    Friend WithEvents lblConsumed As System.Windows.Forms.Label
    Friend WithEvents nudConsumed As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtInstalled As System.Windows.Forms.TextBox
    Friend WithEvents lblInstalled As System.Windows.Forms.Label
    Friend WithEvents nudInstalled As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtLost As System.Windows.Forms.TextBox
    Friend WithEvents lblLost As System.Windows.Forms.Label
    Friend WithEvents nudLost As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtRemoved As System.Windows.Forms.TextBox
    Friend WithEvents lblRemoved As System.Windows.Forms.Label
    Friend WithEvents nudRemoved As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtUnknown As System.Windows.Forms.TextBox
    Friend WithEvents lblUnknown As System.Windows.Forms.Label
    Friend WithEvents nudUnknown As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblTotQtyValue As System.Windows.Forms.Label
    Friend WithEvents lblTotalQty As System.Windows.Forms.Label
    Friend WithEvents lblMaxQty As System.Windows.Forms.Label
End Class
