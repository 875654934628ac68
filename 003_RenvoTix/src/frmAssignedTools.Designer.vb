<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAssignedTools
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAssignedTools))
        Me.lvTools = New System.Windows.Forms.ListView()
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tcMain = New System.Windows.Forms.TabControl()
        Me.tpUsers = New System.Windows.Forms.TabPage()
        Me.lvUsers = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.tpZones = New System.Windows.Forms.TabPage()
        Me.lvZones = New System.Windows.Forms.ListView()
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.TT = New System.Windows.Forms.ToolTip(Me.components)
        Me.tcMain.SuspendLayout
        Me.tpUsers.SuspendLayout
        Me.tpZones.SuspendLayout
        Me.SuspendLayout
        '
        'lvTools
        '
        Me.lvTools.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.lvTools.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3, Me.ColumnHeader5, Me.ColumnHeader4})
        Me.lvTools.Location = New System.Drawing.Point(353, 57)
        Me.lvTools.Name = "lvTools"
        Me.lvTools.Size = New System.Drawing.Size(396, 437)
        Me.lvTools.TabIndex = 1
        Me.lvTools.UseCompatibleStateImageBehavior = false
        Me.lvTools.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Description"
        Me.ColumnHeader3.Width = 159
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.DisplayIndex = 2
        Me.ColumnHeader5.Text = "Current Zone"
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.DisplayIndex = 1
        Me.ColumnHeader4.Text = "Status"
        Me.ColumnHeader4.Width = 85
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Location = New System.Drawing.Point(12, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Users"
        '
        'Label2
        '
        Me.Label2.AutoSize = true
        Me.Label2.Location = New System.Drawing.Point(350, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(33, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Tools"
        '
        'tcMain
        '
        Me.tcMain.Controls.Add(Me.tpUsers)
        Me.tcMain.Controls.Add(Me.tpZones)
        Me.tcMain.Location = New System.Drawing.Point(13, 35)
        Me.tcMain.Name = "tcMain"
        Me.tcMain.SelectedIndex = 0
        Me.tcMain.Size = New System.Drawing.Size(303, 459)
        Me.tcMain.TabIndex = 4
        '
        'tpUsers
        '
        Me.tpUsers.Controls.Add(Me.lvUsers)
        Me.tpUsers.Location = New System.Drawing.Point(4, 22)
        Me.tpUsers.Name = "tpUsers"
        Me.tpUsers.Padding = New System.Windows.Forms.Padding(3)
        Me.tpUsers.Size = New System.Drawing.Size(295, 433)
        Me.tpUsers.TabIndex = 0
        Me.tpUsers.Text = "Users"
        Me.tpUsers.UseVisualStyleBackColor = true
        '
        'lvUsers
        '
        Me.lvUsers.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.lvUsers.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.lvUsers.Location = New System.Drawing.Point(3, 3)
        Me.lvUsers.Name = "lvUsers"
        Me.lvUsers.Size = New System.Drawing.Size(289, 427)
        Me.lvUsers.TabIndex = 1
        Me.lvUsers.UseCompatibleStateImageBehavior = false
        Me.lvUsers.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Name"
        Me.ColumnHeader1.Width = 237
        '
        'tpZones
        '
        Me.tpZones.Controls.Add(Me.lvZones)
        Me.tpZones.Location = New System.Drawing.Point(4, 22)
        Me.tpZones.Name = "tpZones"
        Me.tpZones.Padding = New System.Windows.Forms.Padding(3)
        Me.tpZones.Size = New System.Drawing.Size(295, 433)
        Me.tpZones.TabIndex = 1
        Me.tpZones.Text = "Zones"
        Me.tpZones.UseVisualStyleBackColor = true
        '
        'lvZones
        '
        Me.lvZones.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2})
        Me.lvZones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvZones.Location = New System.Drawing.Point(3, 3)
        Me.lvZones.Name = "lvZones"
        Me.lvZones.Size = New System.Drawing.Size(289, 427)
        Me.lvZones.TabIndex = 0
        Me.lvZones.UseCompatibleStateImageBehavior = false
        Me.lvZones.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Zone Name"
        Me.ColumnHeader2.Width = 235
        '
        'frmAssignedTools
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(761, 541)
        Me.Controls.Add(Me.tcMain)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lvTools)
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.Name = "frmAssignedTools"
        Me.Text = "Assigned Tools By Technician"
        Me.tcMain.ResumeLayout(false)
        Me.tpUsers.ResumeLayout(false)
        Me.tpZones.ResumeLayout(false)
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents lvTools As System.Windows.Forms.ListView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tcMain As System.Windows.Forms.TabControl
    Friend WithEvents tpUsers As System.Windows.Forms.TabPage
    Friend WithEvents lvUsers As System.Windows.Forms.ListView
    Friend WithEvents tpZones As System.Windows.Forms.TabPage
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvZones As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents TT As System.Windows.Forms.ToolTip
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
End Class
