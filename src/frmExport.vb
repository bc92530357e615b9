' Exports barcodes to a user-chosen text file by comparing the newest Invent*.txt scan file
' against the master list in Items.xml. Scan lines are loaded into a temporary table; the checked
' radio button picks found (scan has an item ID), no-data (scan lacks one) or missing (master
' barcodes never scanned).
Imports System.IO

Public Class frmExport

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Select Case True
            Case rdbFound.Checked
                ' Sets only the suggested name in the save dialog; the user may change it.
                dlgSave.FileName = "inventory_found"
            Case rdbMissing.Checked
                dlgSave.FileName = "inventory_missing"
            Case rdbNodata.Checked
                dlgSave.FileName = "inventory_nodata"
        End Select
        If dlgSave.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub

        Cursor = Cursors.WaitCursor
        Dim tblItems As New InventDB.ItemsDataTable
        tblItems.ReadXml(My.Application.Info.DirectoryPath + "\Inventory\Items.xml")
        ' Max picks the lexically greatest file name, so the newest scan is found only if names
        ' sort in time order.
        Dim invent = Directory.GetFiles(My.Application.Info.DirectoryPath + "\Inventory", "Invent*.txt").Max()
        Dim fs As New FileStream(invent, FileMode.Open, FileAccess.Read, FileShare.Read)
        Dim sr As New StreamReader(fs, System.Text.Encoding.Default)
        Dim tbl As New InventDB.ItemsDataTable
        Do While sr.Peek() > -1
            Dim line = sr.ReadLine()
            If line.Trim() <> "" Then
                ' Splits on single spaces: "885123 A17" gives Barcode 885123 and ItemID A17;
                ' tokens after the second are ignored.
                Dim data() = line.Split(" "c)
                Dim row = tbl.NewItemsRow
                row.Barcode = data(0)
                ' ItemID is set only when a second token exists.
                If data.Length > 1 Then
                    row.ItemID = data(1)
                End If
                tbl.AddItemsRow(row)
            End If
        Loop
        sr.Close()
        fs.Close()
        Dim result As List(Of String) = Nothing
        Select Case True
            Case rdbFound.Checked
                'export found
                result = (From inv In tbl Where inv.ItemID <> "" Select inv.Barcode).ToList()
            Case rdbMissing.Checked
                'export missing
                result = (From o In tblItems Select o.Barcode).ToList()
                ' Each scanned barcode removes every copy of it from the master list, so duplicate
                ' master entries also drop out.
                Dim done = From o In tbl Select o.Barcode
                For Each d In done
                    result.RemoveAll(Function(o) o = d)
                Next
            Case rdbNodata.Checked
                'export no data
                result = (From inv In tbl Where inv.ItemID = "" Select inv.Barcode).ToList()
        End Select
        ' Lines are joined with CRLF and no trailing newline.
        File.WriteAllText(dlgSave.FileName, String.Join(vbCrLf, result))
        Cursor = Cursors.Default
        MessageBox.Show("ส่งออกเรียบร้อยแล้ว", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

End Class
