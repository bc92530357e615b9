<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInvent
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtBarcode = New System.Windows.Forms.TextBox()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblNoData = New System.Windows.Forms.Label()
        Me.lblMiss = New System.Windows.Forms.Label()
        Me.lblFound = New System.Windows.Forms.Label()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.lblMPer = New System.Windows.Forms.Label()
        Me.lblFPer = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "รหัสบาร์โค๊ด"
        '
        'txtBarcode
        '
        Me.txtBarcode.Location = New System.Drawing.Point(76, 20)
        Me.txtBarcode.Name = "txtBarcode"
        Me.txtBarcode.Size = New System.Drawing.Size(152, 23)
        Me.txtBarcode.TabIndex = 1
        '
        'lblStatus
        '
        Me.lblStatus.Location = New System.Drawing.Point(4, 48)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(224, 32)
        Me.lblStatus.TabIndex = 2
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 4)
        Me.Label2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 16)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "ทั้งหมด"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label3.Location = New System.Drawing.Point(3, 28)
        Me.Label3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 16)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "สำรวจแล้ว"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Tomato
        Me.Label4.Location = New System.Drawing.Point(3, 52)
        Me.Label4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 16)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "คงเหลือ"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(3, 76)
        Me.Label5.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 16)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "ไม่พบข้อมูล"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.Controls.Add(Me.lblNoData, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.lblMiss, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.lblFound, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblTotal, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblMPer, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.lblFPer, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 0, 2)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(12, 96)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(236, 96)
        Me.TableLayoutPanel1.TabIndex = 7
        '
        'lblNoData
        '
        Me.lblNoData.AutoSize = True
        Me.lblNoData.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblNoData.ForeColor = System.Drawing.Color.Red
        Me.lblNoData.Location = New System.Drawing.Point(153, 76)
        Me.lblNoData.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblNoData.Name = "lblNoData"
        Me.lblNoData.Size = New System.Drawing.Size(15, 16)
        Me.lblNoData.TabIndex = 10
        Me.lblNoData.Text = "0"
        '
        'lblMiss
        '
        Me.lblMiss.AutoSize = True
        Me.lblMiss.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblMiss.ForeColor = System.Drawing.Color.Tomato
        Me.lblMiss.Location = New System.Drawing.Point(153, 52)
        Me.lblMiss.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblMiss.Name = "lblMiss"
        Me.lblMiss.Size = New System.Drawing.Size(15, 16)
        Me.lblMiss.TabIndex = 10
        Me.lblMiss.Text = "0"
        '
        'lblFound
        '
        Me.lblFound.AutoSize = True
        Me.lblFound.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblFound.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblFound.Location = New System.Drawing.Point(153, 28)
        Me.lblFound.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblFound.Name = "lblFound"
        Me.lblFound.Size = New System.Drawing.Size(15, 16)
        Me.lblFound.TabIndex = 10
        Me.lblFound.Text = "0"
        '
        'lblTotal
        '
        Me.lblTotal.AutoSize = True
        Me.lblTotal.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblTotal.Location = New System.Drawing.Point(153, 4)
        Me.lblTotal.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(15, 16)
        Me.lblTotal.TabIndex = 10
        Me.lblTotal.Text = "0"
        '
        'lblMPer
        '
        Me.lblMPer.AutoSize = True
        Me.lblMPer.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblMPer.ForeColor = System.Drawing.Color.Tomato
        Me.lblMPer.Location = New System.Drawing.Point(174, 52)
        Me.lblMPer.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblMPer.Name = "lblMPer"
        Me.lblMPer.Size = New System.Drawing.Size(59, 16)
        Me.lblMPer.TabIndex = 10
        Me.lblMPer.Text = "[0.00 %]"
        '
        'lblFPer
        '
        Me.lblFPer.AutoSize = True
        Me.lblFPer.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblFPer.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblFPer.Location = New System.Drawing.Point(174, 28)
        Me.lblFPer.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblFPer.Name = "lblFPer"
        Me.lblFPer.Size = New System.Drawing.Size(59, 16)
        Me.lblFPer.TabIndex = 10
        Me.lblFPer.Text = "[0.00 %]"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtBarcode)
        Me.GroupBox1.Controls.Add(Me.lblStatus)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(236, 84)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "สำรวจทรัพยากร"
        '
        'frmInvent
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(260, 359)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmInvent"
        Me.Padding = New System.Windows.Forms.Padding(12)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "สำรวจทรัพยากร"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtBarcode As System.Windows.Forms.TextBox
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblNoData As System.Windows.Forms.Label
    Friend WithEvents lblMiss As System.Windows.Forms.Label
    Friend WithEvents lblFound As System.Windows.Forms.Label
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents lblMPer As System.Windows.Forms.Label
    Friend WithEvents lblFPer As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
End Class
