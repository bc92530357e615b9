<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCsvOption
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCsvOption))
        Me.btnAccept = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtOther = New System.Windows.Forms.TextBox()
        Me.rdbOther = New System.Windows.Forms.RadioButton()
        Me.rdbSpace = New System.Windows.Forms.RadioButton()
        Me.rdbTab = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.nudRow = New System.Windows.Forms.NumericUpDown()
        Me.nudCol = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        CType(Me.nudRow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudCol, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnAccept
        '
        Me.btnAccept.Location = New System.Drawing.Point(36, 88)
        Me.btnAccept.Name = "btnAccept"
        Me.btnAccept.Size = New System.Drawing.Size(84, 24)
        Me.btnAccept.TabIndex = 2
        Me.btnAccept.Text = "ตกลง"
        Me.btnAccept.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtOther)
        Me.GroupBox1.Controls.Add(Me.rdbOther)
        Me.GroupBox1.Controls.Add(Me.rdbSpace)
        Me.GroupBox1.Controls.Add(Me.rdbTab)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(230, 44)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "ตัวคั่น"
        '
        'txtOther
        '
        Me.txtOther.Enabled = False
        Me.txtOther.Location = New System.Drawing.Point(176, 16)
        Me.txtOther.MaxLength = 1
        Me.txtOther.Name = "txtOther"
        Me.txtOther.Size = New System.Drawing.Size(44, 23)
        Me.txtOther.TabIndex = 3
        Me.txtOther.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'rdbOther
        '
        Me.rdbOther.AutoSize = True
        Me.rdbOther.Location = New System.Drawing.Point(156, 20)
        Me.rdbOther.Name = "rdbOther"
        Me.rdbOther.Size = New System.Drawing.Size(30, 20)
        Me.rdbOther.TabIndex = 2
        Me.rdbOther.Text = " "
        Me.rdbOther.UseVisualStyleBackColor = True
        '
        'rdbSpace
        '
        Me.rdbSpace.AutoSize = True
        Me.rdbSpace.Location = New System.Drawing.Point(76, 20)
        Me.rdbSpace.Name = "rdbSpace"
        Me.rdbSpace.Size = New System.Drawing.Size(61, 20)
        Me.rdbSpace.TabIndex = 1
        Me.rdbSpace.Text = "Space"
        Me.rdbSpace.UseVisualStyleBackColor = True
        '
        'rdbTab
        '
        Me.rdbTab.AutoSize = True
        Me.rdbTab.Checked = True
        Me.rdbTab.Location = New System.Drawing.Point(8, 20)
        Me.rdbTab.Name = "rdbTab"
        Me.rdbTab.Size = New System.Drawing.Size(48, 20)
        Me.rdbTab.TabIndex = 0
        Me.rdbTab.TabStop = True
        Me.rdbTab.Text = "Tab"
        Me.rdbTab.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 60)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 16)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "แถวเริ่มต้น"
        '
        'nudRow
        '
        Me.nudRow.Location = New System.Drawing.Point(72, 56)
        Me.nudRow.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudRow.Name = "nudRow"
        Me.nudRow.Size = New System.Drawing.Size(52, 23)
        Me.nudRow.TabIndex = 5
        Me.nudRow.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudRow.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nudCol
        '
        Me.nudCol.Location = New System.Drawing.Point(184, 56)
        Me.nudCol.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudCol.Name = "nudCol"
        Me.nudCol.Size = New System.Drawing.Size(52, 23)
        Me.nudCol.TabIndex = 7
        Me.nudCol.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudCol.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(136, 60)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 16)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "คอลัมม์"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(128, 88)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(84, 24)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "ยกเลิก"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'frmCsvOption
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(246, 119)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.nudCol)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.nudRow)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnAccept)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCsvOption"
        Me.Padding = New System.Windows.Forms.Padding(8)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ตั้งค่าเอกสาร CSV"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.nudRow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudCol, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnAccept As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtOther As System.Windows.Forms.TextBox
    Friend WithEvents rdbOther As System.Windows.Forms.RadioButton
    Friend WithEvents rdbSpace As System.Windows.Forms.RadioButton
    Friend WithEvents rdbTab As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents nudRow As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudCol As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
