' An MDI parent window that opens each child form at most once through its menus and brings an
' already open one to the front. Its checks use an Inventory folder next to the executable, which
' the constructor creates. An Items.xml file there must exist before counting can start.
' Invent*.txt files there mark a count in progress. When first shown, the window opens the
' online-to-offline form if Items.xml is missing and the counting form otherwise. Handlers call
' each other with a Nothing sender, which none of them reads.
Imports System.IO
Imports System.Globalization

Public Class frmMain

    Public Sub New()
        InitializeComponent()
        Dim v As Version = My.Application.Info.Version
        tmiVersion.Text = $"v.{v.Major}.{v.Minor}.{v.Build}"
        ' The folder must exist here because every later Directory.GetFiles call on it throws
        ' DirectoryNotFoundException when it is absent.
        If Not Directory.Exists($"{My.Application.Info.DirectoryPath}\Inventory") Then Directory.CreateDirectory($"{My.Application.Info.DirectoryPath}\Inventory")
    End Sub

    Private Sub tmiOn2Off_Click(sender As System.Object, e As System.EventArgs) Handles tmiOn2Off.Click
        ' FirstOrDefault returns Nothing when no child of this type is open, so a new form is
        ' created only in that case.
        Dim frm As Form = MdiChildren.FirstOrDefault(Function(o) TypeOf (o) Is frmOn2Off)
        If frm Is Nothing Then
            frm = New frmOn2Off
            frm.MdiParent = Me
            frm.Show()
        Else
            frm.BringToFront()
        End If
        frm.Select()
    End Sub

    Private Sub tmiStartInvent_Click(sender As System.Object, e As System.EventArgs) Handles tmiStartInvent.Click
        ' GetFiles with an exact file name serves as an existence test for Items.xml. When the
        ' file is missing, the user is warned and sent to the online-to-offline form instead.
        If Directory.GetFiles($"{My.Application.Info.DirectoryPath}\Inventory", "Items.xml").Count = 0 Then
            MessageBox.Show("ไม่พบฐานข้อมูล Offline โปรดปรับปรุงฐานข้อมูลก่อน", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            tmiOn2Off_Click(Nothing, EventArgs.Empty)
        Else
            If Directory.GetFiles($"{My.Application.Info.DirectoryPath}\Inventory", "Invent*.txt").Count = 0 Then
                ' The empty file is created only when no count file exists, so an existing count
                ' is continued. The th-TH culture uses the Thai Buddhist calendar, so a time in
                ' 2024 gives a name such as "Invent_25670315_093000.txt".
                File.Create($"{My.Application.Info.DirectoryPath}\Inventory\Invent{Now().ToString("_yyyyMMdd_HHmmss", New CultureInfo("th-TH"))}.txt").Close()
            End If
            Dim frm As Form = MdiChildren.FirstOrDefault(Function(o) TypeOf (o) Is frmInvent)
            If frm Is Nothing Then
                frm = New frmInvent
                frm.MdiParent = Me
                frm.Show()
            Else
                frm.BringToFront()
            End If
            frm.Select()
        End If
    End Sub

    Private Sub tmiOff2On_Click(sender As System.Object, e As System.EventArgs) Handles tmiOff2On.Click
        ' Moving data back online needs at least one count file. Without one, only a warning is
        ' shown.
        If Directory.GetFiles($"{My.Application.Info.DirectoryPath}\Inventory", "Invent*.txt").Count = 0 Then
            MessageBox.Show("ไม่พบข้อมูลการสำรวจทรัพยากร", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            Dim frm As Form = MdiChildren.FirstOrDefault(Function(o) TypeOf (o) Is frmOff2On)
            If frm Is Nothing Then
                frm = New frmOff2On
                frm.MdiParent = Me
                frm.Show()
            Else
                frm.BringToFront()
            End If
            frm.Select()
        End If
    End Sub

    Private Sub tmiNewInvent_Click(sender As System.Object, e As System.EventArgs) Handles tmiNewInvent.Click
        If Directory.GetFiles($"{My.Application.Info.DirectoryPath}\Inventory", "Items.xml").Count = 0 Then
            MessageBox.Show("ไม่พบฐานข้อมูล Offline โปรดปรับปรุงฐานข้อมูลก่อน", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            tmiOn2Off_Click(Nothing, EventArgs.Empty)
        Else
            ' The confirmation defaults to the second button, No, and appears only when count
            ' files already exist. Declining exits before any file is created or any form is
            ' closed.
            If Directory.GetFiles($"{My.Application.Info.DirectoryPath}\Inventory", "Invent*.txt").Count > 0 Then
                If MessageBox.Show("คุณต้องการลบข้อมูลการสำรวจทั้งหมดหรือไม่", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> DialogResult.Yes Then Exit Sub
            End If
            File.Create($"{My.Application.Info.DirectoryPath}\Inventory\Invent{Now().ToString("_yyyyMMdd_HHmmss", New CultureInfo("th-TH"))}.txt").Close()
            Dim frm As Form = MdiChildren.FirstOrDefault(Function(o) TypeOf (o) Is frmInvent)
            ' An open counting form is closed and replaced by a new instance rather than brought
            ' forward.
            If Not frm Is Nothing Then
                frm.Close()
                frm = Nothing
            End If

            If frm Is Nothing Then
                frm = New frmInvent
                frm.MdiParent = Me
                frm.Show()
            Else
                frm.BringToFront()
            End If
            frm.Select()
        End If
    End Sub

    Private Sub tmiImport_Click(sender As System.Object, e As System.EventArgs) Handles tmiImport.Click
        Dim frm As Form = MdiChildren.FirstOrDefault(Function(o) TypeOf (o) Is frmImport)
        If frm Is Nothing Then
            frm = New frmImport
            frm.MdiParent = Me
            frm.Show()
        Else
            frm.BringToFront()
        End If
        frm.Select()
    End Sub

    Private Sub tmiExport_Click(sender As System.Object, e As System.EventArgs) Handles tmiExport.Click
        Dim frm As Form = MdiChildren.FirstOrDefault(Function(o) TypeOf (o) Is frmExport)
        If frm Is Nothing Then
            frm = New frmExport
            frm.MdiParent = Me
            frm.Show()
        Else
            frm.BringToFront()
        End If
        frm.Select()
    End Sub

    Private Sub frmMain_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown
        ' At startup, the window goes to the online-to-offline form when there is no item
        ' database, and otherwise straight to counting.
        If Directory.GetFiles($"{My.Application.Info.DirectoryPath}\Inventory", "Items.xml").Count = 0 Then
            tmiOn2Off_Click(Nothing, EventArgs.Empty)
        Else
            tmiStartInvent_Click(Nothing, EventArgs.Empty)
        End If
    End Sub
End Class
