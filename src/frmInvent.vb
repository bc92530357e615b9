' Tallies a stocktake against a catalogue. The constructor loads the catalogue from Items.xml,
' replays the scan log Invent*.txt into a second table, and fills the found, no-data and missing
' counters. Each Enter in the barcode box checks that table for repeats, looks the code up in the
' catalogue, appends to the same log and updates the counters, so the log and the table must stay
' in step.
Imports System.IO

Public Class frmInvent
    ''' <summary>
    ''' Every known item; its row count is the fixed denominator for all percentages.
    ''' </summary>
    Private Items As InventDB.ItemsDataTable
    ''' <summary>
    ''' Scans recorded so far; an empty ItemID marks a barcode with no catalogue entry.
    ''' </summary>
    Private Invent As InventDB.ItemsDataTable
    Private invFile As String = ""
    Private total As Integer = 0
    Private found As Integer = 0
    Private miss As Integer = 0
    Private nodata As Integer = 0

    Public Sub New()
        InitializeComponent()
        Items = New InventDB.ItemsDataTable
        Items.ReadXml(My.Application.Info.DirectoryPath & "\Inventory\Items.xml")
        total = Items.Count
        lblTotal.Text = total.ToString("#,##0")

        ' Max compares file names as strings, so the name that sorts last is read here and
        ' appended to later.
        invFile = System.IO.Directory _
           .GetFiles(My.Application.Info.DirectoryPath & "\Inventory", "Invent*.txt") _
           .Max()
        Dim fs As FileStream = New FileStream(invFile, FileMode.Open, FileAccess.Read, FileShare.Read)
        Dim f As New StreamReader(fs, System.Text.Encoding.Default)
        Invent = New InventDB.ItemsDataTable
        While f.Peek() > -1
            Dim line As String = f.ReadLine()
            If line.Trim <> "" Then
                ' A log line is "barcode itemID" or a bare barcode; only the first two fields are
                ' used.
                Dim line_array() As String = line.Split(New Char() {" "c})
                Dim Row As InventDB.ItemsRow
                Row = Invent.NewItemsRow()
                Row.Barcode = line_array(0)
                If line_array.Length > 1 Then Row.ItemID = line_array(1)
                Invent.AddItemsRow(Row)
            End If
        End While
        f.Close()
        fs.Close()

        found = Invent.Where(Function(o) o.ItemID <> "").Count
        lblFound.Text = found.ToString("#,##0")

        nodata = Invent.Where(Function(o) o.ItemID = "").Count
        lblNoData.Text = nodata.ToString("#,##0")

        ' Counts catalogue items not yet scanned; unknown barcodes don't reduce it.
        miss = total - found
        lblMiss.Text = miss.ToString("#,##0")

        ' Math.Round rounds halves to even: 37 found of 200 is 18.5, shown as [18 %] with [82 %]
        ' missing.
        Dim fp As Double = Math.Round(found / total * 100.0)
        lblFPer.Text = String.Format("[{0} %]", fp)
        lblMPer.Text = String.Format("[{0} %]", 100.0 - fp)

    End Sub

    Private Sub txtBarcode_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBarcode.KeyDown
        If txtBarcode.Text.Trim <> "" Then
            If e.KeyCode = Keys.Enter Then
                lblStatus.Text = txtBarcode.Text.Trim & vbCrLf

                ' Repeats are caught against the in-memory table, not the file.
                Dim oldInvent = Invent.FirstOrDefault(Function(o) o.Barcode = txtBarcode.Text.Trim)
                If oldInvent IsNot Nothing Then
                    lblStatus.ForeColor = Color.Blue
                    lblStatus.Text &= "ทรัพยากรนี้ได้สำรวจแล้ว"
                    txtBarcode.Text = ""
                    Exit Sub
                End If

                Dim file As System.IO.StreamWriter
                file = System.IO.File.AppendText(invFile)

                Dim Row As InventDB.ItemsRow
                Row = Items.FirstOrDefault(Function(o) o.Barcode = txtBarcode.Text.Trim)

                If Row Is Nothing Then
                    lblStatus.ForeColor = Color.Red
                    lblStatus.Text &= "ไม่พบข้อมูลทรัพยากร"
                    nodata += 1
                    ' Written alone, which the constructor reads back as a barcode not in the
                    ' catalogue, and kept in the in-memory list too so a repeat scan is caught above.
                    file.WriteLine(txtBarcode.Text.Trim)
                    Invent.AddItemsRow("", txtBarcode.Text.Trim)
                Else
                    found += 1
                    miss -= 1
                    file.WriteLine(Row.Barcode & " " & Row.ItemID)
                    ' Both AddItemsRow calls pass the item ID first and the barcode second.
                    Invent.AddItemsRow(Row.ItemID, Row.Barcode)
                    lblStatus.ForeColor = Color.Green
                    lblStatus.Text &= "บันทึกเรียบร้อยแล้ว"
                End If
                file.Close()
                lblFound.Text = found.ToString("#,##0")
                lblNoData.Text = nodata.ToString("#,##0")
                lblMiss.Text = miss.ToString("#,##0")
                ' Same percentage as the constructor, recomputed from the updated counters.
                Dim fp As Double = Math.Round(found / total * 100.0)
                lblFPer.Text = String.Format("[{0} %]", fp)
                lblMPer.Text = String.Format("[{0} %]", 100.0 - fp)
                txtBarcode.Text = ""
            End If
        End If
    End Sub
End Class
