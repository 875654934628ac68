<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditWorkGroups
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEditWorkGroups))
        Me.btnDone = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblWG = New System.Windows.Forms.Label()
        Me.txtNewWorkGroup = New System.Windows.Forms.TextBox()
        Me.btnAddWorkGroup = New System.Windows.Forms.Button()
        Me.lstWorkGroups = New System.Windows.Forms.ListBox()
        Me.llRemoveWorkGroup = New System.Windows.Forms.LinkLabel()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnDone
        '
        Me.btnDone.Location = New System.Drawing.Point(215, 185)
        Me.btnDone.Name = "btnDone"
        Me.btnDone.Size = New System.Drawing.Size(156, 23)
        Me.btnDone.TabIndex = 4
        Me.btnDone.Text = "Done"
        Me.btnDone.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblWG)
        Me.Panel1.Controls.Add(Me.txtNewWorkGroup)
        Me.Panel1.Controls.Add(Me.btnAddWorkGroup)
        Me.Panel1.Location = New System.Drawing.Point(201, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(179, 95)
        Me.Panel1.TabIndex = 6
        '
        'lblWG
        '
        Me.lblWG.AutoSize = True
        Me.lblWG.Location = New System.Drawing.Point(11, 16)
        Me.lblWG.Name = "lblWG"
        Me.lblWG.Size = New System.Drawing.Size(144, 13)
        Me.lblWG.TabIndex = 8
        Me.lblWG.Text = "Add New FENROZA Work Group:"
        '
        'txtNewWorkGroup
        '
        Me.txtNewWorkGroup.Location = New System.Drawing.Point(10, 32)
        Me.txtNewWorkGroup.Name = "txtNewWorkGroup"
        Me.txtNewWorkGroup.Size = New System.Drawing.Size(156, 20)
        Me.txtNewWorkGroup.TabIndex = 7
        '
        'btnAddWorkGroup
        '
        Me.btnAddWorkGroup.Location = New System.Drawing.Point(10, 58)
        Me.btnAddWorkGroup.Name = "btnAddWorkGroup"
        Me.btnAddWorkGroup.Size = New System.Drawing.Size(156, 23)
        Me.btnAddWorkGroup.TabIndex = 6
        Me.btnAddWorkGroup.Text = "Add New"
        Me.btnAddWorkGroup.UseVisualStyleBackColor = True
        '
        'lstWorkGroups
        '
        Me.lstWorkGroups.FormattingEnabled = True
        Me.lstWorkGroups.Location = New System.Drawing.Point(12, 12)
        Me.lstWorkGroups.Name = "lstWorkGroups"
        Me.lstWorkGroups.Size = New System.Drawing.Size(180, 199)
        Me.lstWorkGroups.TabIndex = 7
        '
        'llRemoveWorkGroup
        '
        Me.llRemoveWorkGroup.AutoSize = True
        Me.llRemoveWorkGroup.Location = New System.Drawing.Point(34, 229)
        Me.llRemoveWorkGroup.Name = "llRemoveWorkGroup"
        Me.llRemoveWorkGroup.Size = New System.Drawing.Size(150, 13)
        Me.llRemoveWorkGroup.TabIndex = 8
        Me.llRemoveWorkGroup.TabStop = True
        Me.llRemoveWorkGroup.Text = "Remove Selected Work Group"
        '
        'frmEditWorkGroups
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(395, 251)
        Me.Controls.Add(Me.llRemoveWorkGroup)
        Me.Controls.Add(Me.lstWorkGroups)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnDone)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmEditWorkGroups"
        Me.Text = "Add/Edit FENROZA Work Groups"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnDone As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblWG As System.Windows.Forms.Label
    Friend WithEvents txtNewWorkGroup As System.Windows.Forms.TextBox
    Friend WithEvents btnAddWorkGroup As System.Windows.Forms.Button
    Friend WithEvents lstWorkGroups As System.Windows.Forms.ListBox
    Friend WithEvents llRemoveWorkGroup As System.Windows.Forms.LinkLabel
End Class
