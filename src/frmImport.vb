Imports System.IO

Public Class frmImport

    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click
        If Not File.Exists(My.Application.Info.DirectoryPath & "\Inventory\Items.xml") Then
            MessageBox.Show("ไม่พบฐานข้อมูล Offline โปรดปรับปรุงฐานข้อมูลก่อน", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' The Invent*.txt name that sorts last is the current survey file, as in frmInvent.
        Dim invFile = Directory.GetFiles(My.Application.Info.DirectoryPath & "\Inventory", "Invent*.txt").Max()
        If invFile Is Nothing Then
            MessageBox.Show("ไม่พบข้อมูลการสำรวจทรัพยากร", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If dlgOpen.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        Dim frm As New frmCsvOption
        If frm.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub

        Dim tblItems As New InventDB.ItemsDataTable
        tblItems.ReadXml(My.Application.Info.DirectoryPath & "\Inventory\Items.xml")
        ' Barcodes already in the survey file, the first word of each line.
        Dim done = (From line In File.ReadAllLines(invFile, System.Text.Encoding.Default) Where line.Trim <> "" Select line.Split(" "c)(0)).ToList
        Dim rows = File.ReadAllLines(dlgOpen.FileName, System.Text.Encoding.Default)
        Dim found As Integer = 0
        Dim nodata As Integer = 0
        Dim surveyed As Integer = 0
        Dim writer As StreamWriter = File.AppendText(invFile)
        ' StartRow and StartCol count from 1; a row without that field, or with it blank, is skipped.
        For idx = frm.StartRow - 1 To rows.Length - 1
            Dim fields() = rows(idx).Split(New String() {frm.Delimiter}, StringSplitOptions.None)
            If fields.Length < frm.StartCol Then Continue For
            Dim barcode = fields(frm.StartCol - 1).Trim
            If barcode = "" Then Continue For
            If done.Contains(barcode) Then
                surveyed += 1
                Continue For
            End If
            done.Add(barcode)
            ' Written as a scan in frmInvent writes it: "barcode itemID", or the barcode alone when
            ' it is not in the catalogue.
            Dim Row = tblItems.FirstOrDefault(Function(o) o.Barcode = barcode)
            If Row Is Nothing Then
                nodata += 1
                writer.WriteLine(barcode)
            Else
                found += 1
                writer.WriteLine(Row.Barcode & " " & Row.ItemID)
            End If
        Next
        writer.Close()
        MessageBox.Show(String.Format("นำเข้าเรียบร้อยแล้ว{0}พบ {1} รายการ{0}ไม่พบข้อมูล {2} รายการ{0}สำรวจแล้ว {3} รายการ", vbCrLf, found, nodata, surveyed), "", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

End Class
