''' <summary>
''' Dialog that collects a delimiter and a starting row and column, keeping tab, 1 and 1 until
''' accepted. Accept stores the choices and returns OK, Cancel returns Cancel, and callers read the
''' read-only properties afterwards.
''' </summary>
Public Class frmCsvOption

#Region "Variables"
    Private _Delimiter As String = vbTab
    Private _StartCol As Integer = 1
    Private _StartRow As Integer = 1
#End Region

#Region "Properties"
    Public ReadOnly Property Delimiter() As String
        Get
            Return _Delimiter
        End Get
    End Property

    Public ReadOnly Property StartCol() As Integer
        Get
            Return _StartCol
        End Get
    End Property

    Public ReadOnly Property StartRow() As Integer
        Get
            Return _StartRow
        End Get
    End Property
#End Region

    Private Sub btnAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAccept.Click
        ' The first checked option wins; if none is checked, the previous delimiter stays.
        Select Case True
            Case rdbTab.Checked
                _Delimiter = vbTab
            Case rdbSpace.Checked
                _Delimiter = " "
            Case rdbOther.Checked
                ' An empty Other box falls back to tab, so this path never yields an empty
                ' delimiter.
                _Delimiter = If(txtOther.Text = "", vbTab, txtOther.Text)
        End Select

        _StartRow = Convert.ToInt32(nudRow.Value)
        _StartCol = Convert.ToInt32(nudCol.Value)
        ' Values are stored first, because setting DialogResult closes a modally shown form.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub rdbOther_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbOther.CheckedChanged
        ' The text box is editable only while Other is selected.
        txtOther.Enabled = rdbOther.Checked
    End Sub
End Class
