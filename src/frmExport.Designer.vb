<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExport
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
        Me.btnExport = New System.Windows.Forms.Button()
        Me.dlgSave = New System.Windows.Forms.SaveFileDialog()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rdbFound = New System.Windows.Forms.RadioButton()
        Me.rdbMissing = New System.Windows.Forms.RadioButton()
        Me.rdbNodata = New System.Windows.Forms.RadioButton()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnExport
        '
        Me.btnExport.Location = New System.Drawing.Point(12, 108)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(140, 24)
        Me.btnExport.TabIndex = 3
        Me.btnExport.Text = "ส่งออก"
        Me.btnExport.UseVisualStyleBackColor = True
        '
        'dlgSave
        '
        Me.dlgSave.Filter = "Text file|*.txt|CSV file|*.csv"
        Me.dlgSave.RestoreDirectory = True
        Me.dlgSave.SupportMultiDottedExtensions = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rdbNodata)
        Me.GroupBox1.Controls.Add(Me.btnExport)
        Me.GroupBox1.Controls.Add(Me.rdbMissing)
        Me.GroupBox1.Controls.Add(Me.rdbFound)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(236, 140)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "ส่งออกรายการ"
        '
        'rdbFound
        '
        Me.rdbFound.AutoSize = True
        Me.rdbFound.Checked = True
        Me.rdbFound.Location = New System.Drawing.Point(12, 24)
        Me.rdbFound.Name = "rdbFound"
        Me.rdbFound.Size = New System.Drawing.Size(128, 20)
        Me.rdbFound.TabIndex = 0
        Me.rdbFound.TabStop = True
        Me.rdbFound.Text = "ทรัพยากรสำรวจพบ"
        Me.rdbFound.UseVisualStyleBackColor = True
        '
        'rdbMissing
        '
        Me.rdbMissing.AutoSize = True
        Me.rdbMissing.Location = New System.Drawing.Point(12, 52)
        Me.rdbMissing.Name = "rdbMissing"
        Me.rdbMissing.Size = New System.Drawing.Size(143, 20)
        Me.rdbMissing.TabIndex = 1
        Me.rdbMissing.Text = "ทรัพยากรสำรวจไม่พบ"
        Me.rdbMissing.UseVisualStyleBackColor = True
        '
        'rdbNodata
        '
        Me.rdbNodata.AutoSize = True
        Me.rdbNodata.Location = New System.Drawing.Point(12, 80)
        Me.rdbNodata.Name = "rdbNodata"
        Me.rdbNodata.Size = New System.Drawing.Size(142, 20)
        Me.rdbNodata.TabIndex = 2
        Me.rdbNodata.Text = "ไม่พบข้อมูลทรัพยากร"
        Me.rdbNodata.UseVisualStyleBackColor = True
        '
        'frmExport
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(260, 269)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmExport"
        Me.Padding = New System.Windows.Forms.Padding(12)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "ส่งออกรายการสำรวจ"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents dlgSave As System.Windows.Forms.SaveFileDialog
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rdbNodata As System.Windows.Forms.RadioButton
    Friend WithEvents rdbMissing As System.Windows.Forms.RadioButton
    Friend WithEvents rdbFound As System.Windows.Forms.RadioButton
End Class
