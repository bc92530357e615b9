' Wraps one Oracle connection that each method opens and closes around its own work;
' testConnection must run first, because it creates the connection that getAllItems and updateItem
' later reopen.
Imports Oracle.ManagedDataAccess.Client
Public Class Query
    Private conn As OracleConnection
    Private Function connectionString(server As String, service As String) As String
        ' Builds a TCP descriptor on port 1521 from the given host and service name, with a fixed
        ' user.
        Return ("Data Source=(DESCRIPTION=(ADDRESS_LIST=(ADDRESS=(PROTOCOL=TCP)(HOST=" & server & ")(PORT=1521)))(CONNECT_DATA=(SERVER=SHARE)(SERVICE_NAME=" & service & ")));" & "User Id=applib;Password=<password>;")

    End Function
    Public Function testConnection(server As String, service As String) As Boolean
        Dim result As Boolean = False
        Try
            conn = New OracleConnection
            conn.ConnectionString = connectionString(server, service)
            conn.Open()
            ' Set only after Open succeeds; any failure shows a warning with the error text and
            ' returns False.
            result = True
            conn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถเชื่อมต่อฐานข้อมูลได้ " & vbCrLf & ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

        Return result
    End Function

    Public Function getAllItems() As InventDB.ItemsDataTable
        Dim tableItems As New InventDB.ItemsDataTable
        Dim sqlStr As String = "select itemid, barcode from lib_item where controlstatus=1 and barcode is not null"
        ' Throws if testConnection has not yet created conn.
        conn.Open()
        Try
            Using oda As New OracleDataAdapter(sqlStr, conn)
                oda.Fill(tableItems)
            End Using
        Finally
            conn.Close()
        End Try
        Return tableItems
    End Function

    Public Sub updateItem(barcode As String)
        ' Flags every active row with this barcode, so duplicate barcodes are all marked.
        Dim sqlStr As String = "update lib_item set inventflag=1 where barcode=:barcode and controlstatus=1 "
        conn.Open()
        ' Closed when the update fails too, so the next call can open it again.
        Try
            Using ocm As New OracleCommand(sqlStr, conn)
                ocm.Parameters.Add(New OracleParameter("barcode", barcode))
                ocm.ExecuteNonQuery()
            End Using
        Finally
            conn.Close()
        End Try
    End Sub

End Class
