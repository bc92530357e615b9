' Keeps recently used server and service names in the per-user VB settings store and offers them
' as autocomplete, with the most recent one filled in. Connect tests the typed pair through
' _Query, saves both names on success and enables Panel1 only then. Start writes every item that
' _Query returns to Inventory\Items.xml on the bgwItem background worker. The worker reports its
' status text through ReportProgress, and the completion handler fixes the final state of the bar.
Option Strict Off

Public Class frmOn2Off
    ''' <summary>
    ''' Shared by the connection test on the UI thread and getAllItems on the worker thread.
    ''' </summary>
    Dim _Query As New Query

    Public Sub New()
        'InitializeComponentมี 2 อย่าง
        ' 1. ต้องอยู่บรรทัดแรก
        ' 2. ต้องเป็นตัว Capital
        InitializeComponent()

        'Connection Server
        Dim lstServer As List(Of String) = GetSetting(My.Application.Info.ProductName, "connection", "server", "").Split(",").ToList
        ' Splitting an empty setting gives {""}, and this removal turns it into an empty list, so
        ' nothing is filled in. It also drops the trailing empty entry left by the first save.
        lstServer.RemoveAll(Function(x) x = "")
        Dim aclServer As AutoCompleteStringCollection
        If lstServer.Count > 0 Then
            aclServer = New AutoCompleteStringCollection
            aclServer.AddRange(lstServer.ToArray)
            txtServer.AutoCompleteCustomSource = aclServer
            ' Entry 0 is the most recent success, because btnConnect_Click inserts at the front.
            txtServer.Text = lstServer(0)
        End If

        'Conection Service
        Dim lstService As List(Of String) = GetSetting(My.Application.Info.ProductName, "connection", "service", "").Split(",").ToList
        lstService.RemoveAll(Function(x) x = "")
        If lstService.Count > 0 Then
            ' A new collection is created here, so the two textboxes don't share one suggestion
            ' list.
            aclServer = New AutoCompleteStringCollection
            aclServer.AddRange(lstService.ToArray)
            txtService.AutoCompleteCustomSource = aclServer
            txtService.Text = lstService(0)
        End If

    End Sub

    Private Sub btnConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConnect.Click
        Dim server As String = txtServer.Text.Trim
        Dim service As String = txtService.Text.Trim
        ' If either field is blank, the user is warned and Panel1 stays locked until a test
        ' succeeds.
        If (server = "" Or service = "") Then
            MessageBox.Show("โปรดกรอกข้อมูลให้ครบ", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Panel1.Enabled = False
        Else
            If _Query.testConnection(server, service) Then
                'Save ไปเก็บข้อมูลไว้ใน Registry ด้วย Server
                Dim lstServer As List(Of String) = GetSetting(My.Application.Info.ProductName, "connection", "server", "").Split(",").ToList
                ' This removes the name if present and then puts it first, for example "b,a" plus
                ' a gives "a,b". On the first save, "" gives {""}, so "a," is stored.
                If (lstServer.Contains(server)) Then lstServer.Remove(server)
                lstServer.Insert(0, server)
                SaveSetting(My.Application.Info.ProductName, "connection", "server", Join(lstServer.ToArray, ","))

                'Save ไปเก็บข้อมูลไว้ใน Registry ด้วย Service
                Dim lstService As List(Of String) = GetSetting(My.Application.Info.ProductName, "connection", "service", "").Split(",").ToList
                If (lstService.Contains(service)) Then lstService.Remove(service)
                lstService.Insert(0, service)
                SaveSetting(My.Application.Info.ProductName, "connection", "service", Join(lstService.ToArray, ","))
                Panel1.Enabled = True
            Else
                Panel1.Enabled = False
            End If
        End If
    End Sub

    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        ' A click while the update still runs is ignored.
        If bgwItem.IsBusy Then Exit Sub
        pgbProcess.Value = 0
        ' The marquee shows activity while the row count is unknown.
        pgbProcess.Style = ProgressBarStyle.Marquee
        rtbRecord.Text = "กรุณารอสักครู่ ..."
        bgwItem.RunWorkerAsync()
    End Sub

    Private Sub bgwItem_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwItem.DoWork
        Dim dtItems As InventDB.ItemsDataTable

        ' This runs on the worker thread, so the textbox is only updated through ReportProgress.
        dtItems = _Query.getAllItems()
        ' With no rows, any existing Items.xml is left untouched.
        If (dtItems.Count = 0) Then
            bgwItem.ReportProgress(0, "ไม่พบข้อมูล")
            Exit Sub
        End If
        ' "#,##0" shows 12345 as "12,345".
        bgwItem.ReportProgress(50, String.Format("กรุณารอสักครู่ ...{0}{1} ระเบียน", vbCrLf, dtItems.Count.ToString("#,##0")))

        Try
            If (IO.File.Exists(My.Application.Info.DirectoryPath & "\Inventory\Items.xml")) Then IO.File.Delete(My.Application.Info.DirectoryPath & "\Inventory\Items.xml")
            dtItems.WriteXml(My.Application.Info.DirectoryPath & "\Inventory\Items.xml")
            bgwItem.ReportProgress(100, String.Format("ปรับปรุงเรียบร้อยแล้ว{0}{1} ระเบียน", vbCrLf, dtItems.Count.ToString("#,##0")))
        Catch ex As Exception
            ' The error is caught here, so e.Error is Nothing on completion and the bar still ends
            ' at 100.
            bgwItem.ReportProgress(100, ex.Message)
        End Try
    End Sub

    Private Sub bgwItem_ProgressChanged(ByVal sender As System.Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bgwItem.ProgressChanged
        ' UserState is an Object; Option Strict Off allows assigning it to Text.
        rtbRecord.Text = e.UserState
    End Sub

    Private Sub bgwItem_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwItem.RunWorkerCompleted
        ' This runs after success, no data or a caught error alike; an error that DoWork does not
        ' catch is shown here, with an empty bar. The marquee ignores Value, so switching to
        ' Blocks is what shows the bar.
        If e.Error IsNot Nothing Then rtbRecord.Text = e.Error.Message
        pgbProcess.Value = If(e.Error Is Nothing, 100, 0)
        pgbProcess.Style = ProgressBarStyle.Blocks
    End Sub
End Class
