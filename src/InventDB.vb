''' <summary>
''' The offline catalogue: the items of the library database, kept in Inventory\Items.xml, and the
''' lines of a survey file.
''' </summary>
Public Class InventDB
    Inherits DataSet

    ''' <summary>
    ''' The table name "Items" is the element name that WriteXml writes and ReadXml looks for, so an
    ''' Items.xml written from one ItemsDataTable loads into another.
    ''' </summary>
    Public Class ItemsDataTable
        Inherits TypedTableBase(Of ItemsRow)

        Private columnItemID As DataColumn
        Private columnBarcode As DataColumn

        Public Sub New()
            Me.TableName = "Items"
            Me.columnItemID = New DataColumn("ItemID", GetType(String))
            Me.Columns.Add(Me.columnItemID)
            Me.columnBarcode = New DataColumn("Barcode", GetType(String))
            Me.Columns.Add(Me.columnBarcode)
        End Sub

        ''' <summary>
        ''' Rows.Count also counts rows that are marked deleted but not yet accepted.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Friend ReadOnly Property ItemIDColumn() As DataColumn
            Get
                Return Me.columnItemID
            End Get
        End Property

        Friend ReadOnly Property BarcodeColumn() As DataColumn
            Get
                Return Me.columnBarcode
            End Get
        End Property

        ''' <summary>
        ''' The cast holds because NewRowFromBuilder builds every row as an ItemsRow; the row stays
        ''' detached until one of the AddItemsRow overloads adds it.
        ''' </summary>
        Public Function NewItemsRow() As ItemsRow
            Return CType(Me.NewRow, ItemsRow)
        End Function

        Public Sub AddItemsRow(ByVal row As ItemsRow)
            Me.Rows.Add(row)
        End Sub

        Public Function AddItemsRow(ByVal ItemID As String, ByVal Barcode As String) As ItemsRow
            Dim rowItemsRow As ItemsRow = Me.NewItemsRow
            rowItemsRow.ItemID = ItemID
            rowItemsRow.Barcode = Barcode
            Me.Rows.Add(rowItemsRow)
            Return rowItemsRow
        End Function

        ''' <summary>
        ''' Clone and Copy create the new table through this method, so copies are ItemsDataTable
        ''' too.
        ''' </summary>
        Protected Overrides Function CreateInstance() As DataTable
            Return New ItemsDataTable()
        End Function

        ''' <summary>
        ''' Every row that NewRow creates comes from here, which the cast in NewItemsRow and the
        ''' typed enumeration over ItemsRow rely on.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New ItemsRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(ItemsRow)
        End Function
    End Class

    ''' <summary>An unset ItemID or Barcode reads as "".</summary>
    Public Class ItemsRow
        Inherits DataRow

        ''' <summary>
        ''' Set once in the constructor, from the table whose builder made this row.
        ''' </summary>
        Private tableItems As ItemsDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableItems = CType(Me.Table, ItemsDataTable)
        End Sub

        Public Property ItemID() As String
            Get
                ' Casting DBNull to String would throw, so an unset value and "" cannot be told
                ' apart here.
                If Me.IsNull(Me.tableItems.ItemIDColumn) Then Return String.Empty
                Return CType(Me(Me.tableItems.ItemIDColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableItems.ItemIDColumn) = value
            End Set
        End Property

        Public Property Barcode() As String
            Get
                If Me.IsNull(Me.tableItems.BarcodeColumn) Then Return String.Empty
                Return CType(Me(Me.tableItems.BarcodeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableItems.BarcodeColumn) = value
            End Set
        End Property
    End Class
End Class
