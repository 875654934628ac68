<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWaitForBadgeTag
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
        Me.lblText = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.txtTID = New System.Windows.Forms.TextBox()
        Me.cmsCancel = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ManuallyEnterNumberToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsCancel.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblText
        '
        Me.lblText.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblText.ForeColor = System.Drawing.Color.DarkGray
        Me.lblText.Location = New System.Drawing.Point(12, 18)
        Me.lblText.Name = "lblText"
        Me.lblText.Size = New System.Drawing.Size(425, 59)
        Me.lblText.TabIndex = 0
        Me.lblText.Text = "Waiting For "
        Me.lblText.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCancel
        '
        Me.btnCancel.ContextMenuStrip = Me.cmsCancel
        Me.btnCancel.Location = New System.Drawing.Point(148, 98)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(167, 22)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'txtTID
        '
        Me.txtTID.Location = New System.Drawing.Point(179, 72)
        Me.txtTID.Name = "txtTID"
        Me.txtTID.Size = New System.Drawing.Size(100, 20)
        Me.txtTID.TabIndex = 2
        Me.txtTID.Visible = False
        '
        'cmsCancel
        '
        Me.cmsCancel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ManuallyEnterNumberToolStripMenuItem})
        Me.cmsCancel.Name = "cmsCancel"
        Me.cmsCancel.Size = New System.Drawing.Size(201, 48)
        '
        'ManuallyEnterNumberToolStripMenuItem
        '
        Me.ManuallyEnterNumberToolStripMenuItem.Name = "ManuallyEnterNumberToolStripMenuItem"
        Me.ManuallyEnterNumberToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.ManuallyEnterNumberToolStripMenuItem.Text = "Manually Enter Number"
        '
        'frmWaitForBadgeTag
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(450, 135)
        Me.Controls.Add(Me.txtTID)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblText)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmWaitForBadgeTag"
        Me.Opacity = 0.9R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmWaitForBadgeTag"
        Me.TopMost = True
        Me.cmsCancel.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblText As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents txtTID As System.Windows.Forms.TextBox
    Friend WithEvents cmsCancel As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ManuallyEnterNumberToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
