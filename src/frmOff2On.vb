''' <summary>
''' Checks a server and service pair, keeps successful pairs as most-recent-first comma lists in
''' per-user settings, then sends barcodes from the newest inventory file through Query on bgwItem.
''' The constructor preloads those lists, and Panel1 is enabled only after testConnection succeeds.
''' DoWork sends status text, which ProgressChanged shows, and RunWorkerCompleted restores the bar.
''' One Query instance serves both the connection test and every item update.
''' </summary>
Public Class frmOff2On

    Private _Query As New Query

    Public Sub New()

        InitializeComponent()

        Dim _list = GetSetting(My.Application.Info.ProductName, "connection", "server", "").Split(",").ToList
        ' Empty entries are dropped, including the trailing one left by the first save onto an
        ' empty setting (stored "a," gives "a"), so the first entry is the most recent.
        _list.RemoveAll(Function(s) s = "")
        Dim _ds As AutoCompleteStringCollection
        If _list.Count > 0 Then
            _ds = New AutoCompleteStringCollection()
            _ds.AddRange(_list.ToArray)
            txtServer.AutoCompleteCustomSource = _ds
            txtServer.Text = _list(0)
        End If

        _list = GetSetting(My.Application.Info.ProductName, "connection", "service", "").Split(",").ToList
        _list.RemoveAll(Function(s) s = "")
        If _list.Count > 0 Then
            _ds = New AutoCompleteStringCollection()
            _ds.AddRange(_list.ToArray)
            txtService.AutoCompleteCustomSource = _ds
            txtService.Text = _list(0)
        End If

    End Sub

    Private Sub btnConnect_Click(sender As Object, e As EventArgs) Handles btnConnect.Click

        Dim _server = txtServer.Text.Trim
        Dim _service = txtService.Text.Trim

        ' A missing field also disables Panel1, so an earlier successful connection no longer
        ' counts.
        If _server = "" OrElse _service = "" Then
            MessageBox.Show("โปรดกรอกข้อมูลให้ครบ", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Panel1.Enabled = False
            Exit Sub
        End If

        If _Query.testConnection(_server, _service) Then

            Dim _list = GetSetting(My.Application.Info.ProductName, "connection", "server", "").Split(",").ToList
            ' Moving the server to the front keeps the list free of duplicates: stored "b,a" plus
            ' a connect to "a" saves "a,b".
            If _list.Contains(_server) Then _list.Remove(_server)
            _list.Insert(0, _server)
            SaveSetting(My.Application.Info.ProductName, "connection", "server", String.Join(",", _list.ToArray))

            _list = GetSetting(My.Application.Info.ProductName, "connection", "service", "").Split(",").ToList
            If _list.Contains(_service) Then _list.Remove(_service)
            _list.Insert(0, _service)
            SaveSetting(My.Application.Info.ProductName, "connection", "service", String.Join(",", _list.ToArray))

            Panel1.Enabled = True
        Else
            Panel1.Enabled = False
        End If

    End Sub

    Private Sub btnStart_Click(sender As Object, e As EventArgs) Handles btnStart.Click
        ' A click while the transfer still runs is ignored.
        If bgwItem.IsBusy Then Exit Sub
        pgbProcess.Value = 0
        pgbProcess.Style = ProgressBarStyle.Marquee
        rtbRecord.Text = "กรุณารอสักครู่ ..."
        bgwItem.RunWorkerAsync()
    End Sub

    Private Sub bgwItem_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bgwItem.DoWork
        ' Max picks the name that sorts last, for example Invent_b.txt over Invent_a.txt, and
        ' yields Nothing when no file matches. A missing folder throws, and RunWorkerCompleted
        ' shows that error.
        Dim _filename = IO.Directory.GetFiles(My.Application.Info.DirectoryPath & "\Inventory", "Invent*.txt").Max()
        If _filename Is Nothing Then
            bgwItem.ReportProgress(0, "ไม่พบข้อมูล")
            Exit Sub
        End If
        ' CRLF, bare CR and bare LF endings (as the survey is written under Mono) each give one
        ' entry per line.
        Dim _lines = IO.File.ReadAllLines(_filename).ToList
        ' Only lines with a space are kept, which also drops blank lines. The barcode is the
        ' text before the first space.
        _lines.RemoveAll(Function(s) s.Contains(" ") = False)
        If _lines.Count = 0 Then
            bgwItem.ReportProgress(0, "ไม่พบข้อมูล")
            Exit Sub
        End If
        For _idx = 0 To _lines.Count - 1
            ' Status is sent every 100 lines: with 250 lines it reports at 0, 100 and 200 done,
            ' then the final count.
            If _idx Mod 100 = 0 Then
                bgwItem.ReportProgress(50, String.Format("กรุณารอสักครู่ ...{0}{1} / {2}", vbCrLf, _idx.ToString("#,##0"), _lines.Count.ToString("#,##0")))
            End If
            ' "8850001 3" sends "8850001". An exception here ends the loop and reaches
            ' RunWorkerCompleted.
            _Query.updateItem(_lines(_idx).Split(" ")(0))
        Next
        bgwItem.ReportProgress(100, String.Format("ถ่ายโอนเรียบร้อยแล้ว{0}{1} / {1}", vbCrLf, _lines.Count.ToString("#,##0")))
    End Sub

    Private Sub bgwItem_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles bgwItem.ProgressChanged
        rtbRecord.Text = e.UserState
    End Sub

    Private Sub bgwItem_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwItem.RunWorkerCompleted
        ' A failed transfer shows its error and an empty bar.
        If e.Error IsNot Nothing Then rtbRecord.Text = e.Error.Message
        ' The "no data" exits count as success here, so they also end with a full bar.
        pgbProcess.Value = If(e.Error Is Nothing, 100, 0)
        pgbProcess.Style = ProgressBarStyle.Blocks
    End Sub

End Class
