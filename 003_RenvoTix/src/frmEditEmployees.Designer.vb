<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditEmployees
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEditEmployees))
        Me.lvEmployees = New System.Windows.Forms.ListView()
        Me.chEmployeeID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chSecurityLevel = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.txtLastName = New System.Windows.Forms.TextBox()
        Me.txtFirstName = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblEmployeeID = New System.Windows.Forms.Label()
        Me.txtEmployeeID = New System.Windows.Forms.TextBox()
        Me.llRemoveEmployee = New System.Windows.Forms.LinkLabel()
        Me.cboSecurityLevel = New System.Windows.Forms.ComboBox()
        Me.lblSecurityLevel = New System.Windows.Forms.Label()
        Me.btnDone = New System.Windows.Forms.Button()
        Me.btnUpdate = New System.Windows.Forms.Button()
        Me.btnAddNew = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lvEmployees
        '
        Me.lvEmployees.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chEmployeeID, Me.chName, Me.chSecurityLevel})
        Me.lvEmployees.FullRowSelect = True
        Me.lvEmployees.Location = New System.Drawing.Point(31, 12)
        Me.lvEmployees.MultiSelect = False
        Me.lvEmployees.Name = "lvEmployees"
        Me.lvEmployees.Size = New System.Drawing.Size(401, 177)
        Me.lvEmployees.TabIndex = 1
        Me.lvEmployees.TabStop = False
        Me.lvEmployees.UseCompatibleStateImageBehavior = False
        Me.lvEmployees.View = System.Windows.Forms.View.Details
        '
        'chEmployeeID
        '
        Me.chEmployeeID.Text = "ID #"
        Me.chEmployeeID.Width = 80
        '
        'chName
        '
        Me.chName.Text = "Name"
        Me.chName.Width = 175
        '
        'chSecurityLevel
        '
        Me.chSecurityLevel.Text = "Security Level"
        Me.chSecurityLevel.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.chSecurityLevel.Width = 120
        '
        'txtLastName
        '
        Me.txtLastName.Location = New System.Drawing.Point(106, 279)
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(174, 20)
        Me.txtLastName.TabIndex = 3
        '
        'txtFirstName
        '
        Me.txtFirstName.Location = New System.Drawing.Point(106, 252)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(174, 20)
        Me.txtFirstName.TabIndex = 2
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(42, 282)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(58, 13)
        Me.Label15.TabIndex = 7
        Me.Label15.Text = "Last Name"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(43, 255)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(57, 13)
        Me.Label10.TabIndex = 6
        Me.Label10.Text = "First Name"
        '
        'lblEmployeeID
        '
        Me.lblEmployeeID.AutoSize = True
        Me.lblEmployeeID.Location = New System.Drawing.Point(33, 229)
        Me.lblEmployeeID.Name = "lblEmployeeID"
        Me.lblEmployeeID.Size = New System.Drawing.Size(67, 13)
        Me.lblEmployeeID.TabIndex = 10
        Me.lblEmployeeID.Text = "Employee ID"
        '
        'txtEmployeeID
        '
        Me.txtEmployeeID.Location = New System.Drawing.Point(106, 226)
        Me.txtEmployeeID.Name = "txtEmployeeID"
        Me.txtEmployeeID.Size = New System.Drawing.Size(207, 20)
        Me.txtEmployeeID.TabIndex = 1
        '
        'llRemoveEmployee
        '
        Me.llRemoveEmployee.AutoSize = True
        Me.llRemoveEmployee.Location = New System.Drawing.Point(33, 192)
        Me.llRemoveEmployee.Name = "llRemoveEmployee"
        Me.llRemoveEmployee.Size = New System.Drawing.Size(141, 13)
        Me.llRemoveEmployee.TabIndex = 7
        Me.llRemoveEmployee.TabStop = True
        Me.llRemoveEmployee.Text = "Remove selected employee"
        Me.llRemoveEmployee.Visible = False
        '
        'cboSecurityLevel
        '
        Me.cboSecurityLevel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSecurityLevel.FormattingEnabled = True
        Me.cboSecurityLevel.Items.AddRange(New Object() {"Employee", "Manager", "Administrator"})
        Me.cboSecurityLevel.Location = New System.Drawing.Point(106, 305)
        Me.cboSecurityLevel.Name = "cboSecurityLevel"
        Me.cboSecurityLevel.Size = New System.Drawing.Size(137, 21)
        Me.cboSecurityLevel.TabIndex = 4
        '
        'lblSecurityLevel
        '
        Me.lblSecurityLevel.AutoSize = True
        Me.lblSecurityLevel.Location = New System.Drawing.Point(26, 308)
        Me.lblSecurityLevel.Name = "lblSecurityLevel"
        Me.lblSecurityLevel.Size = New System.Drawing.Size(74, 13)
        Me.lblSecurityLevel.TabIndex = 14
        Me.lblSecurityLevel.Text = "Security Level"
        '
        'btnDone
        '
        Me.btnDone.Location = New System.Drawing.Point(347, 303)
        Me.btnDone.Name = "btnDone"
        Me.btnDone.Size = New System.Drawing.Size(85, 23)
        Me.btnDone.TabIndex = 6
        Me.btnDone.Text = "Done"
        Me.btnDone.UseVisualStyleBackColor = True
        '
        'btnUpdate
        '
        Me.btnUpdate.Location = New System.Drawing.Point(347, 252)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(85, 23)
        Me.btnUpdate.TabIndex = 5
        Me.btnUpdate.Text = "Update"
        Me.btnUpdate.UseVisualStyleBackColor = True
        '
        'btnAddNew
        '
        Me.btnAddNew.Location = New System.Drawing.Point(347, 204)
        Me.btnAddNew.Name = "btnAddNew"
        Me.btnAddNew.Size = New System.Drawing.Size(85, 23)
        Me.btnAddNew.TabIndex = 0
        Me.btnAddNew.Text = "Add New"
        Me.btnAddNew.UseVisualStyleBackColor = True
        '
        'frmEditEmployees
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(462, 353)
        Me.Controls.Add(Me.btnAddNew)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.btnDone)
        Me.Controls.Add(Me.lblSecurityLevel)
        Me.Controls.Add(Me.cboSecurityLevel)
        Me.Controls.Add(Me.llRemoveEmployee)
        Me.Controls.Add(Me.txtEmployeeID)
        Me.Controls.Add(Me.lblEmployeeID)
        Me.Controls.Add(Me.txtLastName)
        Me.Controls.Add(Me.txtFirstName)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lvEmployees)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmEditEmployees"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Edit Employees"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lvEmployees As System.Windows.Forms.ListView
    Friend WithEvents chEmployeeID As System.Windows.Forms.ColumnHeader
    Friend WithEvents chName As System.Windows.Forms.ColumnHeader
    Friend WithEvents chSecurityLevel As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblEmployeeID As System.Windows.Forms.Label
    Friend WithEvents txtEmployeeID As System.Windows.Forms.TextBox
    Friend WithEvents llRemoveEmployee As System.Windows.Forms.LinkLabel
    Friend WithEvents cboSecurityLevel As System.Windows.Forms.ComboBox
    Friend WithEvents lblSecurityLevel As System.Windows.Forms.Label
    Friend WithEvents btnDone As System.Windows.Forms.Button
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents btnAddNew As System.Windows.Forms.Button
End Class
