Imports InventOfflineIII

Public Class SurveyTests
    ''' <summary>
    ''' Enter is sent through Control.OnKeyDown, so the scan runs as if typed, and the status label
    ''' is read right after.
    ''' </summary>
    Private Shared Function Scan(survey As frmInvent, barcode As String) As String
        Dim box = Find(Of TextBox)(survey, "txtBarcode")
        box.Text = barcode
        PressEnter(box)
        Return Find(Of Label)(survey, "lblStatus").Text
    End Function

    ''' <summary>
    ''' The order is total, found, missing, no data, found percent and missing percent.
    ''' </summary>
    Private Shared Function Counts(survey As frmInvent) As String
        Return String.Join(" ", {"lblTotal", "lblFound", "lblMiss", "lblNoData", "lblFPer", "lblMPer"}.Select(Function(n) Find(Of Label)(survey, n).Text))
    End Function

    <Fact>
    Public Sub ScansAppendToSurveyFileAndCount()
        Prepare({"B0001", "B0002", "B0003"}, {})
        RunProgram(Sub(main)
                       Dim survey = Child(Of frmInvent)(main)
                       ' The barcode is trimmed before lookup. With 3 catalogue items, 1 found and
                       ' 2 missing gives 33 % and 67 %.
                       Assert.EndsWith("บันทึกเรียบร้อยแล้ว", Scan(survey, " B0002 "))
                       Assert.Equal("3 1 2 0 [33 %] [67 %]", Counts(survey))
                       Assert.EndsWith("ไม่พบข้อมูลทรัพยากร", Scan(survey, "X9"))
                       Assert.Equal("3 1 2 1 [33 %] [67 %]", Counts(survey))
                       ' Repeated scans and the blank scan write no line and change no count.
                       Assert.EndsWith("ทรัพยากรนี้ได้สำรวจแล้ว", Scan(survey, "X9"))
                       Assert.EndsWith("ทรัพยากรนี้ได้สำรวจแล้ว", Scan(survey, "B0002"))
                       Scan(survey, "  ")
                       Assert.Equal({"B0002 0002", "X9"}, File.ReadAllLines(SurveyFile))
                       Assert.Equal("3 1 2 1 [33 %] [67 %]", Counts(survey))

                       ' The reopened survey form reads its counts back from the survey file.
                       survey.Close()
                       Click(main, "tmiStartInvent")
                       Assert.Equal("3 1 2 1 [33 %] [67 %]", Counts(Child(Of frmInvent)(main)))
                   End Sub)
    End Sub

    <Fact>
    Public Sub NewSurveyStartsNewFileOnlyWhenConfirmed()
        Prepare({"B0001", "B0002"}, {"B0001 0001"})
        RunProgram(Sub(main)
                       ' Answering No keeps the single survey file. Yes starts a second file, so
                       ' counts restart at 2 0 2 0 with 100 % missing.
                       Reply = DialogResult.No
                       Click(main, "tmiNewInvent")
                       Assert.Single(Directory.GetFiles(Inventory, "Invent*.txt"))
                       Reply = DialogResult.Yes
                       Click(main, "tmiNewInvent")
                       Assert.Equal(2, Directory.GetFiles(Inventory, "Invent*.txt").Length)
                       Assert.Equal("2 0 2 0 [0 %] [100 %]", Counts(Child(Of frmInvent)(main)))
                   End Sub)
        ' The two messages are the two confirmation questions.
        Assert.Equal(2, Messages.Count)
    End Sub

    <Theory>
    <InlineData("rdbFound", "B0001", "B0003")>
    <InlineData("rdbMissing", "B0002")>
    <InlineData("rdbNodata", "X9", "X8")>
    Public Sub ExportWritesChosenBarcodes(choice As String, ParamArray expected As String())
        ' Found exports the barcodes that carry an item id. Missing exports the catalogue barcode
        ' never scanned, B0002. No data exports the lines without an id. The blank line appears in
        ' none of these.
        Prepare({"B0001", "B0002", "B0003"}, {"B0001 0001", "X9", "", "B0003 0003", "X8"})
        Dim target = Path.Combine(AppFolder, "export.txt")
        File.Delete(target)
        RunProgram(Sub(main)
                       Click(main, "tmiExport")
                       Dim export = Child(Of frmExport)(main)
                       Find(Of RadioButton)(export, choice).Checked = True
                       Dialogs.Enqueue(ChooseFile(target))
                       Find(Of Button)(export, "btnExport").PerformClick()
                   End Sub)
        Assert.Equal(expected, File.ReadAllLines(target))
        Assert.Equal({"ส่งออกเรียบร้อยแล้ว"}, Messages)
    End Sub
End Class
