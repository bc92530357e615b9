Imports System.Reflection
Imports System.Runtime.ExceptionServices

''' <summary>
''' Starts the program through Program.Main and drives its windows as a user does: the test body
''' runs once the main window shows, and the modal dialogs that the forms open are answered in turn.
''' </summary>
Friend Module Ui
    ''' <summary>The texts of the message boxes shown, in order; each is answered with Reply.</summary>
    Friend ReadOnly Messages As New List(Of String)
    Friend Reply As DialogResult
    ''' <summary>Answers for the next dialogs other than message boxes, in order.</summary>
    Friend ReadOnly Dialogs As New Queue(Of Action(Of Form))
    Private ReadOnly Answered As New HashSet(Of Form)

    ''' <summary>The program's folder, where it keeps Inventory.</summary>
    Friend ReadOnly Property AppFolder As String = Path.GetDirectoryName(GetType(InventOfflineIII.Program).Assembly.Location)
    Friend ReadOnly Property Inventory As String = Path.Combine(AppFolder, "Inventory")

    ''' <summary>Starts with no Inventory folder, or with one that holds a catalogue of these barcodes
    ''' (item id = barcode without its B) and, if given, a survey file of these lines.</summary>
    Friend Sub Prepare(Optional barcodes() As String = Nothing, Optional survey() As String = Nothing)
        If Directory.Exists(Inventory) Then Directory.Delete(Inventory, True)
        If barcodes Is Nothing Then Return
        Directory.CreateDirectory(Inventory)
        Dim items As New InventOfflineIII.InventDB.ItemsDataTable
        For Each barcode In barcodes
            items.AddItemsRow(barcode.Substring(1), barcode)
        Next
        items.WriteXml(Path.Combine(Inventory, "Items.xml"))
        If survey IsNot Nothing Then File.WriteAllLines(SurveyFile, survey)
    End Sub

    Friend ReadOnly Property SurveyFile As String = Path.Combine(Inventory, "Invent_1.txt")

    Friend Sub RunProgram(body As Action(Of InventOfflineIII.frmMain))
        Messages.Clear()
        Dialogs.Clear()
        Reply = DialogResult.OK
        Dim failure As ExceptionDispatchInfo = Nothing
        Dim answerer As New Timer With {.Interval = 20}
        AddHandler answerer.Tick, AddressOf Answer
        Dim driver As New Timer With {.Interval = 50}
        AddHandler driver.Tick,
            Sub()
                Dim main = Application.OpenForms.OfType(Of InventOfflineIII.frmMain).FirstOrDefault
                If main Is Nothing OrElse Not main.Visible Then Return
                driver.Stop()
                Try
                    Application.DoEvents()
                    body(main)
                Catch ex As Exception
                    failure = ExceptionDispatchInfo.Capture(ex)
                End Try
                main.Close()
            End Sub
        answerer.Start()
        driver.Start()
        InventOfflineIII.Program.Main()
        answerer.Dispose()
        driver.Dispose()
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    Private Sub Answer(sender As Object, e As EventArgs)
        For Each frm In Application.OpenForms.Cast(Of Form).ToList
            If Not frm.Modal OrElse Answered.Contains(frm) Then Continue For
            Answered.Add(frm)
            Dim text = frm.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            If text IsNot Nothing Then
                Messages.Add(CStr(text.GetValue(frm)))
                frm.DialogResult = Reply
            ElseIf Dialogs.Count > 0 Then
                Dialogs.Dequeue()(frm)
            Else
                frm.DialogResult = DialogResult.Cancel
            End If
        Next
    End Sub

    ''' <summary>An answer for a file dialog: types the path and presses its Open or Save button.</summary>
    Friend Function ChooseFile(fileName As String) As Action(Of Form)
        Return Sub(dlg)
                   Descendants(dlg).OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = fileName
                   CType(dlg.AcceptButton, Button).PerformClick()
               End Sub
    End Function

    Friend Function Descendants(parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(Descendants(c)))
    End Function

    Friend Function Find(Of T As Control)(frm As Control, name As String) As T
        Return CType(frm.Controls.Find(name, True).Single, T)
    End Function

    Friend Function Child(Of T As Form)(main As Form) As T
        Return main.MdiChildren.OfType(Of T).SingleOrDefault
    End Function

    Friend Function MenuItem(main As Form, name As String) As ToolStripMenuItem
        Return main.MainMenuStrip.Items.OfType(Of ToolStripMenuItem) _
            .SelectMany(Function(m) {m}.Concat(m.DropDownItems.OfType(Of ToolStripMenuItem))).Single(Function(m) m.Name = name)
    End Function

    Friend Sub Click(main As Form, menuItem As String)
        Ui.MenuItem(main, menuItem).PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>Presses Enter in a text box.</summary>
    Friend Sub PressEnter(box As TextBox)
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, {New KeyEventArgs(Keys.Enter)})
    End Sub

    Friend Sub WaitFor(condition As Func(Of Boolean))
        Dim until = Now.AddSeconds(30)
        Do Until condition()
            If Now > until Then Throw New TimeoutException()
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub
End Module
