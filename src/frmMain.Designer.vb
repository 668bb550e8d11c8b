Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents cmdCreate As System.Windows.Forms.Button
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents cmdProj As System.Windows.Forms.Button
	Public WithEvents cmdClone As System.Windows.Forms.Button
	Public WithEvents cmdNew As System.Windows.Forms.Button
	Public WithEvents cmdUse As System.Windows.Forms.Button
	Public WithEvents cmdDelete As System.Windows.Forms.Button
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.ToolTip1.Active = True
		Me.Frame2 = New System.Windows.Forms.GroupBox
		Me.cmdCreate = New System.Windows.Forms.Button
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.cmdProj = New System.Windows.Forms.Button
		Me.cmdClone = New System.Windows.Forms.Button
		Me.cmdNew = New System.Windows.Forms.Button
		Me.cmdUse = New System.Windows.Forms.Button
		Me.cmdDelete = New System.Windows.Forms.Button
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Text = "Geograh 演示"
		Me.ClientSize = New System.Drawing.Size(204, 311)
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ControlBox = True
		Me.Enabled = True
		Me.KeyPreview = False
		Me.MinimizeBox = True
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = True
		Me.HelpButton = False
		Me.WindowState = System.Windows.Forms.FormWindowState.Normal
		Me.Name = "frmMain"
		Me.Frame2.Text = "后期绑定"
		Me.Frame2.Size = New System.Drawing.Size(189, 65)
		Me.Frame2.Location = New System.Drawing.Point(8, 236)
		Me.Frame2.TabIndex = 7
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Enabled = True
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Visible = True
		Me.Frame2.Name = "Frame2"
		Me.cmdCreate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdCreate.Text = "演    示"
		Me.cmdCreate.Size = New System.Drawing.Size(165, 33)
		Me.cmdCreate.Location = New System.Drawing.Point(12, 20)
		Me.cmdCreate.TabIndex = 6
		Me.cmdCreate.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCreate.CausesValidation = True
		Me.cmdCreate.Enabled = True
		Me.cmdCreate.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCreate.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCreate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCreate.TabStop = True
		Me.cmdCreate.Name = "cmdCreate"
		Me.Frame1.Text = "前期绑定"
		Me.Frame1.Size = New System.Drawing.Size(189, 221)
		Me.Frame1.Location = New System.Drawing.Point(8, 8)
		Me.Frame1.TabIndex = 5
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Enabled = True
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Visible = True
		Me.Frame1.Name = "Frame1"
		Me.cmdProj.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdProj.Text = "投影计算"
		Me.cmdProj.Enabled = False
		Me.cmdProj.Size = New System.Drawing.Size(165, 33)
		Me.cmdProj.Location = New System.Drawing.Point(12, 137)
		Me.cmdProj.TabIndex = 3
		Me.cmdProj.BackColor = System.Drawing.SystemColors.Control
		Me.cmdProj.CausesValidation = True
		Me.cmdProj.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdProj.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdProj.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdProj.TabStop = True
		Me.cmdProj.Name = "cmdProj"
		Me.cmdClone.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdClone.Text = "演示：如何复制一个对象"
		Me.cmdClone.Enabled = False
		Me.cmdClone.Size = New System.Drawing.Size(165, 33)
		Me.cmdClone.Location = New System.Drawing.Point(12, 98)
		Me.cmdClone.TabIndex = 2
		Me.cmdClone.BackColor = System.Drawing.SystemColors.Control
		Me.cmdClone.CausesValidation = True
		Me.cmdClone.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdClone.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdClone.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdClone.TabStop = True
		Me.cmdClone.Name = "cmdClone"
		Me.cmdNew.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdNew.Text = "创建一个 Geograh 对象"
		Me.cmdNew.Size = New System.Drawing.Size(165, 33)
		Me.cmdNew.Location = New System.Drawing.Point(12, 20)
		Me.cmdNew.TabIndex = 0
		Me.cmdNew.BackColor = System.Drawing.SystemColors.Control
		Me.cmdNew.CausesValidation = True
		Me.cmdNew.Enabled = True
		Me.cmdNew.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdNew.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdNew.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdNew.TabStop = True
		Me.cmdNew.Name = "cmdNew"
		Me.cmdUse.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdUse.Text = "演示：如何使用对象"
		Me.cmdUse.Enabled = False
		Me.cmdUse.Size = New System.Drawing.Size(165, 33)
		Me.cmdUse.Location = New System.Drawing.Point(12, 59)
		Me.cmdUse.TabIndex = 1
		Me.cmdUse.BackColor = System.Drawing.SystemColors.Control
		Me.cmdUse.CausesValidation = True
		Me.cmdUse.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdUse.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdUse.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdUse.TabStop = True
		Me.cmdUse.Name = "cmdUse"
		Me.cmdDelete.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdDelete.Text = "删除 Geograh 对象"
		Me.cmdDelete.Enabled = False
		Me.cmdDelete.Size = New System.Drawing.Size(165, 33)
		Me.cmdDelete.Location = New System.Drawing.Point(12, 176)
		Me.cmdDelete.TabIndex = 4
		Me.cmdDelete.BackColor = System.Drawing.SystemColors.Control
		Me.cmdDelete.CausesValidation = True
		Me.cmdDelete.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdDelete.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdDelete.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdDelete.TabStop = True
		Me.cmdDelete.Name = "cmdDelete"
		Me.Controls.Add(Frame2)
		Me.Controls.Add(Frame1)
		Me.Frame2.Controls.Add(cmdCreate)
		Me.Frame1.Controls.Add(cmdProj)
		Me.Frame1.Controls.Add(cmdClone)
		Me.Frame1.Controls.Add(cmdNew)
		Me.Frame1.Controls.Add(cmdUse)
		Me.Frame1.Controls.Add(cmdDelete)
	End Sub
#End Region 
End Class
