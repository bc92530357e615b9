Imports InventOfflineIII
Imports Npgsql

''' <summary>Runs against the stand-in library database that stubs/start-db.sh starts.</summary>
Public Class DatabaseTests
    ''' <summary>
    ''' This connection goes straight to the PostgreSQL library database, outside the program.
    ''' Execute and the flag check use it to change or read lib_item.
    ''' </summary>
    Private Const Library As String = "Host=127.0.0.1;Port=1521;Database=library;Username=applib;Password=<password>"

    ''' <summary>
    ''' The caller checks the result through Panel1's Enabled state, the saved settings and
    ''' Messages.
    ''' </summary>
    Private Shared Sub Connect(form As Form, server As String, service As String)
        Find(Of TextBox)(form, "txtServer").Text = server
        Find(Of TextBox)(form, "txtService").Text = service
        Find(Of Button)(form, "btnConnect").PerformClick()
    End Sub

    ''' <summary>Clicks start twice, the second while the work still runs, and waits for the end.</summary>
    Private Shared Sub Start(form As Form)
        Find(Of Button)(form, "btnStart").PerformClick()
        Find(Of Button)(form, "btnStart").PerformClick()
        ' The work counts as finished once the progress bar is back in Blocks style. WaitFor gives
        ' up with a TimeoutException after 30 seconds.
        WaitFor(Function() Find(Of ProgressBar)(form, "pgbProcess").Style = ProgressBarStyle.Blocks)
    End Sub

    <Fact>
    Public Sub RefreshWritesActiveItemsWithBarcode()
        ' Empties the saved server list, so the check below sees only this test's servers, the
        ' newest first.
        SaveSetting("InventOfflineIII", "connection", "server", "")
        ' Without an Inventory folder the main window opens the refresh form, which Child then
        ' finds.
        Prepare()
        RunProgram(Sub(main)
                       Dim refresh = Child(Of frmOn2Off)(main)
                       Dim panel = Find(Of Panel)(refresh, "Panel1")
                       ' A service of one space counts as missing and gives the first message. An
                       ' unknown database gives the connection error.
                       Connect(refresh, "127.0.0.1", " ")
                       Assert.False(panel.Enabled)
                       Connect(refresh, "127.0.0.1", "nosuchdb")
                       Assert.False(panel.Enabled)
                       ' There is exactly one message for each failed connect, and none for the
                       ' two successful ones.
                       Assert.Equal(2, Messages.Count)
                       Assert.Equal("โปรดกรอกข้อมูลให้ครบ", Messages(0))
                       Assert.StartsWith("ไม่สามารถเชื่อมต่อฐานข้อมูลได้", Messages(1))

                       Connect(refresh, "127.0.0.1", "library")
                       Connect(refresh, "localhost", "library")
                       Assert.True(panel.Enabled)
                       Assert.StartsWith("localhost,127.0.0.1", GetSetting("InventOfflineIII", "connection", "server"))
                       Assert.StartsWith("library", GetSetting("InventOfflineIII", "connection", "service"))
                       Start(refresh)
                   End Sub)
        Dim items As New InventDB.ItemsDataTable
        items.ReadXml(Path.Combine(Inventory, "Items.xml"))
        ' The refreshed catalogue must hold exactly these three item id and barcode pairs,
        ' compared after sorting.
        Assert.Equal({"1001 B0001", "1002 B0002", "1003 B0003"}, items.Select(Function(r) r.ItemID & " " & r.Barcode).OrderBy(Function(s) s))
    End Sub

    ''' <summary>
    ''' The command runs as applib, the same user the program connects with.
    ''' </summary>
    Private Shared Sub Execute(sql As String)
        Using conn As New NpgsqlConnection(Library)
            conn.Open()
            Call New NpgsqlCommand(sql, conn).ExecuteNonQuery()
        End Using
    End Sub

    <Fact>
    Public Sub DatabaseErrorsAreReportedAndTransferCanBeRetried()
        Prepare({"B0001"}, {"B0001 1001"})
        Try
            ' Without these rights the program's queries fail with a permission error. The Finally
            ' block grants them back even when an assertion fails, so later tests see the usual
            ' rights.
            Execute("revoke select, update on lib_item from applib")
            RunProgram(Sub(main)
                           Dim failed = Sub(form As Form)
                                            Connect(form, "localhost", "library")
                                            Start(form)
                                            Assert.Contains("permission denied", Find(Of RichTextBox)(form, "rtbRecord").Text)
                                            ' A progress value of 0 shows that the failure came
                                            ' before any item was counted.
                                            Assert.Equal(0, Find(Of ProgressBar)(form, "pgbProcess").Value)
                                        End Sub
                           Click(main, "tmiOn2Off")
                           failed(Child(Of frmOn2Off)(main))
                           Click(main, "tmiOff2On")
                           Dim transfer = Child(Of frmOff2On)(main)
                           ' The same transfer form is started again after the grant, so the form
                           ' must stay usable after a database error.
                           failed(transfer)
                           Execute("grant select, update on lib_item to applib")
                           Start(transfer)
                           Assert.StartsWith("ถ่ายโอนเรียบร้อยแล้ว", Find(Of RichTextBox)(transfer, "rtbRecord").Text)
                       End Sub)
        Finally
            Execute("grant select, update on lib_item to applib")
        End Try
    End Sub

    <Fact>
    Public Sub TransferFlagsFoundItemsOnly()
        ' Clears every flag first, so that only this transfer can set them.
        Execute("update lib_item set inventflag=0")
        ' B0002 carries no item id, and the first test finds only items 1001 to 1003 on the
        ' server. Of these four lines, only 1001 and 1003 may end up flagged.
        Prepare({"B0001"}, {"B0001 1001", "B0002", "B0003 1003", "B0004 1004"})
        RunProgram(Sub(main)
                       Click(main, "tmiOff2On")
                       Dim transfer = Child(Of frmOff2On)(main)
                       Connect(transfer, "localhost", "library")
                       Start(transfer)
                       Assert.StartsWith("ถ่ายโอนเรียบร้อยแล้ว", Find(Of RichTextBox)(transfer, "rtbRecord").Text)
                   End Sub)
        Using conn As New NpgsqlConnection(Library)
            conn.Open()
            Dim flagged As New List(Of String)
            Using reader = New NpgsqlCommand("select itemid from lib_item where inventflag=1 order by itemid", conn).ExecuteReader()
                While reader.Read()
                    flagged.Add(reader.GetString(0))
                End While
            End Using
            Assert.Equal({"1001", "1003"}, flagged)
        End Using
    End Sub
End Class
