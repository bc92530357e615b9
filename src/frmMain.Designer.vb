<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tmiOn2Off = New System.Windows.Forms.ToolStripMenuItem()
        Me.tmiStartInvent = New System.Windows.Forms.ToolStripMenuItem()
        Me.tmiOff2On = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tmiNewInvent = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tmiImport = New System.Windows.Forms.ToolStripMenuItem()
        Me.tmiExport = New System.Windows.Forms.ToolStripMenuItem()
        Me.tmiVersion = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.tmiVersion})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(270, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tmiOn2Off, Me.tmiStartInvent, Me.tmiOff2On, Me.ToolStripSeparator1, Me.tmiNewInvent, Me.ToolStripSeparator2, Me.tmiImport, Me.tmiExport})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(40, 20)
        Me.ToolStripMenuItem1.Text = "File"
        '
        'tmiOn2Off
        '
        Me.tmiOn2Off.Name = "tmiOn2Off"
        Me.tmiOn2Off.Size = New System.Drawing.Size(212, 22)
        Me.tmiOn2Off.Text = "ปรับปรุงฐานข้อมูล Offline"
        '
        'tmiStartInvent
        '
        Me.tmiStartInvent.Name = "tmiStartInvent"
        Me.tmiStartInvent.Size = New System.Drawing.Size(212, 22)
        Me.tmiStartInvent.Text = "สำรวจทรัพยากร"
        '
        'tmiOff2On
        '
        Me.tmiOff2On.Name = "tmiOff2On"
        Me.tmiOff2On.Size = New System.Drawing.Size(212, 22)
        Me.tmiOff2On.Text = "ถ่ายโอนข้อมูล"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(209, 6)
        '
        'tmiNewInvent
        '
        Me.tmiNewInvent.Name = "tmiNewInvent"
        Me.tmiNewInvent.Size = New System.Drawing.Size(212, 22)
        Me.tmiNewInvent.Text = "เริ่มสำรวจใหม่"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(209, 6)
        '
        'tmiImport
        '
        Me.tmiImport.Name = "tmiImport"
        Me.tmiImport.Size = New System.Drawing.Size(212, 22)
        Me.tmiImport.Text = "นำเข้ารายการสำรวจ"
        '
        'tmiExport
        '
        Me.tmiExport.Name = "tmiExport"
        Me.tmiExport.Size = New System.Drawing.Size(212, 22)
        Me.tmiExport.Text = "ส่งออกรายการสำรวจ"
        '
        'tmiVersion
        '
        Me.tmiVersion.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tmiVersion.Enabled = False
        Me.tmiVersion.Name = "tmiVersion"
        Me.tmiVersion.ShowShortcutKeys = False
        Me.tmiVersion.Size = New System.Drawing.Size(30, 20)
        Me.tmiVersion.Text = "v."
        '
        'frmMain
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(270, 282)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Inventory Offline"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmiOn2Off As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmiStartInvent As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmiOff2On As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tmiNewInvent As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tmiImport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmiExport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmiVersion As System.Windows.Forms.ToolStripMenuItem

End Class
