Imports InventOfflineIII

''' <summary>
''' Each test writes the catalogue and survey file it needs, then runs the program from its start.
''' </summary>
Public Class ImportTests
    Private Shared ReadOnly ImportFile As String = Path.Combine(AppFolder, "import.csv")

    ''' <summary>
    ''' The answers are queued after the menu click and before the button click. They answer, in
    ''' order, the file dialog and then the options form; any dialog left without an answer is
    ''' cancelled.
    ''' </summary>
    Private Shared Sub Import(Optional answers As IEnumerable(Of Action(Of Form)) = Nothing, Optional withoutSurvey As Boolean = False)
        RunProgram(Sub(main)
                       If withoutSurvey Then Array.ForEach(Directory.GetFiles(Inventory, "Invent*.txt"), AddressOf File.Delete)
                       Click(main, "tmiImport")
                       For Each answer In If(answers, {})
                           Dialogs.Enqueue(answer)
                       Next
                       Find(Of Button)(Child(Of frmImport)(main), "btnImport").PerformClick()
                   End Sub)
    End Sub

    <Fact>
    Public Sub ImportAppendsBarcodesAsScans()
        ' Traced with row 2 and column 2: the header row is skipped. B0001 is found and X7 is
        ' trimmed but has no data. B0002 is already surveyed. The blank field and the row with one
        ' field are skipped, and the second B0001 counts as surveyed. The totals are found 1, no
        ' data 1, surveyed 2.
        File.WriteAllLines(ImportFile, {"no,barcode", "1,B0001", "2, X7 ", "3,B0002", "4,", "5", "6,B0001"})
        Prepare({"B0001", "B0002", "B0003"}, {"B0002 0002"})
        Import({ChooseFile(ImportFile),
                Sub(options)
                    Find(Of RadioButton)(options, "rdbOther").Checked = True
                    Find(Of TextBox)(options, "txtOther").Text = ","
                    Find(Of NumericUpDown)(options, "nudRow").Value = 2
                    Find(Of NumericUpDown)(options, "nudCol").Value = 2
                    Find(Of Button)(options, "btnAccept").PerformClick()
                End Sub})
        Assert.Equal({"B0002 0002", "B0001 0001", "X7"}, File.ReadAllLines(SurveyFile))
        Assert.Equal({"นำเข้าเรียบร้อยแล้ว" & vbCrLf & "พบ 1 รายการ" & vbCrLf & "ไม่พบข้อมูล 1 รายการ" & vbCrLf & "สำรวจแล้ว 2 รายการ"}, Messages)
    End Sub

    <Fact>
    Public Sub ImportWarnsOrStopsWithoutChange()
        File.WriteAllLines(ImportFile, {"B0001"})
        Prepare({"B0001"}, {})
        ' Cancelling the options form, and then the file dialog in the second run, must leave the
        ' survey file empty and show no message.
        Import({ChooseFile(ImportFile), Sub(options) Find(Of Button)(options, "btnCancel").PerformClick()})
        Import()
        Assert.Empty(File.ReadAllLines(SurveyFile))
        Assert.Empty(Messages)

        Import(withoutSurvey:=True)
        Assert.Equal({"ไม่พบข้อมูลการสำรวจทรัพยากร"}, Messages)
        ' With no catalogue, the catalogue warning comes before the check for a survey file.
        Prepare()
        Import()
        Assert.Equal({"ไม่พบฐานข้อมูล Offline โปรดปรับปรุงฐานข้อมูลก่อน"}, Messages)
    End Sub
End Class
