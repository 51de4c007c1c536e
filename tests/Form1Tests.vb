''' <summary>
''' The jobs of Form1, driven through its own buttons, grid and event handlers. A timer answers
''' InputBox with the queued answers and closes MsgBox, keeping its text.
''' </summary>
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' Each test class instance builds its own form, so no grid contents or column additions carry
    ''' over between facts.
    ''' </summary>
    Private ReadOnly form As New wspolczynnik_janusowy.Form1()
    Private ReadOnly answers As New Queue(Of String)
    Private ReadOnly messages As New List(Of String)
    ''' <summary>
    ''' The timer keeps firing while InputBox or MsgBox runs its modal message loop, which is what
    ''' lets a test click a button that opens a dialog and still get control back.
    ''' </summary>
    Private WithEvents dialogs As New Timer With {.Interval = 20}

    Public Sub New()
        form.Show()
        dialogs.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        dialogs.Dispose()
        form.Dispose()
    End Sub

    ''' <summary>
    ''' Every visible form other than the one under test is taken as a dialog. One with a TextBox
    ''' gets the next queued answer, so each answer must be queued before the click that asks for
    ''' it, or Dequeue throws on the empty queue. Any other dialog's private text is stored in
    ''' messages. Setting DialogResult then closes the modal dialog.
    ''' </summary>
    Private Sub dialogs_Tick(sender As Object, e As EventArgs) Handles dialogs.Tick
        For Each dialog In Application.OpenForms.Cast(Of Form)().Where(Function(f) f IsNot form AndAlso f.Visible).ToList()
            Dim box = dialog.Controls.OfType(Of TextBox)().FirstOrDefault()
            If box IsNot Nothing Then
                box.Text = answers.Dequeue()
            Else
                messages.Add(dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog))
            End If
            dialog.DialogResult = DialogResult.OK
        Next
    End Sub

    Private Sub Answer(ParamArray given() As String)
        Array.ForEach(given, AddressOf answers.Enqueue)
    End Sub

    Private Sub Oblicz(ParamArray given() As String)
        Answer(given)
        form.Button1.PerformClick()
    End Sub

    ' Raises one of the grid's events the way a mouse or a drag would.
    Private Sub Raise(method As String, args As EventArgs)
        ' Calls the grid's protected On* method by reflection, so the form's own handlers for that
        ' event run without real input.
        GetType(DataGridView).GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form.DataGridView1, {args})
    End Sub

    ' Right-clicks the grid and clicks the item of the menu that opens.
    Private Sub ChooseFromMenu(text As String)
        Raise("OnMouseUp", New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
        ' The toolstrips field holds weak references to the tool strips; the last visible
        ' ContextMenuStrip among them is the menu the right-click just opened.
        Dim shown = CType(GetType(ToolStripManager).GetField("toolstrips", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing), List(Of WeakReference))
        Dim menu = shown.Select(Function(w) TryCast(w.Target, ContextMenuStrip)).Last(Function(m) m IsNot Nothing AndAlso m.Visible)
        menu.Items.Cast(Of ToolStripItem)().First(Function(i) i.Text = text).PerformClick()
        menu.Close()
    End Sub

    ' Puts text in through put: both columns split on a tab after an answer outside 0 to 2 (a line
    ' without a tab fills Dane only), then column 0, then column 1 with an indent of 2. first holds
    ' the answers asked before the column.
    Private Sub PutsTextIntoTheChosenColumns(put As Action(Of String), ParamArray first() As String)
        Answer(first) : Answer("5", "2")
        put("10" & vbTab & "11" & Environment.NewLine & "12" & vbTab & "12.5" & Environment.NewLine & "9")
        Assert.Equal(New Object() {"10", "12", "9"}, Column(0))
        Assert.Equal(New Object() {"11", "12.5", Nothing}, Column(1))
        ' Answer 0 overwrites rows 0 and 1 of column 0 with 1 and 3, and row 2 keeps 9.
        Answer(first) : Answer("0")
        put("1" & Environment.NewLine & "3")
        ' With an indent of 2, the values 13 and 14 go to rows 2 and 3. Row 3 is added with
        ' nothing in column 0, which is why column 0 ends in Nothing.
        Answer(first) : Answer("1", "2")
        put("13" & Environment.NewLine & "14")
        Assert.Equal(New Object() {"1", "3", "9", Nothing}, Column(0))
        Assert.Equal(New Object() {"11", "12.5", "13", "14"}, Column(1))
        ' An empty queue shows the form asked exactly as many questions as were answered.
        Assert.Empty(answers)
    End Sub

    Private Sub FillGrid(ParamArray rows()() As String)
        For Each row In rows
            form.DataGridView1.Rows.Add(row)
        Next
    End Sub

    Private Sub FillSixRows()
        FillGrid({"10", "11"}, {"12", "12.5"}, {"11", "13"}, {"13", "12"}, {"14", "15"}, {"15", "17"})
    End Sub

    Private Function Column(index As Integer) As Object()
        ' The new row is skipped, so only rows holding data are compared.
        Return form.DataGridView1.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells(index).Value).ToArray()
    End Function

    <Fact>
    Public Sub StartShowsLegendLabel10AndPictures()
        Assert.Equal("Program oblicza współczynnik Janusowy", form.Text)
        Assert.Equal(Color.Aqua, form.TextBox1.BackColor)
        Assert.Equal(Color.GreenYellow, form.TextBox2.BackColor)
        Assert.Equal(Color.LightYellow, form.TextBox3.BackColor)
        Assert.Equal(Color.LightSkyBlue, form.TextBox4.BackColor)
        Assert.Contains("Współczynnik Janusowy", form.Label10.Text)
        Assert.NotNull(form.PictureBox1.Image)
        Assert.NotNull(form.PictureBox2.Image)
    End Sub

    <Fact>
    Public Sub ObliczWritesErrorsSampleMeanAndRatios()
        FillSixRows()
        Oblicz("2")
        Assert.Equal("(yt-y*t)^2", form.DataGridView1.Columns(2).Name)
        Assert.Equal("Współczynnik Janusowy", form.DataGridView1.Columns(3).Name)
        ' Each value is the square of Dane minus the forecast, for example row 3 gives (11-13)^2 =
        ' 4.
        Assert.Equal(New Object() {1.0, 0.25, 4.0, 1.0, 1.0, 4.0}, Column(2))
        ' Test length 2 leaves 6 - 2 = 4 sample rows, and the mean of their errors is (1 + 0.25 +
        ' 4 + 1) / 4 = 1.5625.
        Assert.Equal("1.5625", form.Label4.Text)
        Assert.Equal("4", form.Label6.Text)
        Assert.Equal("2", form.Label7.Text)
        ' Each ratio is the mean of the test errors so far divided by the sample mean. Row 4 gives
        ' 1 / 1.5625 = 0.64 and row 5 gives ((1 + 4) / 2) / 1.5625 = 1.6. Below 1 is shown green
        ' and above 1 red.
        Assert.Equal(New Object() {Nothing, Nothing, Nothing, Nothing, 0.64, 1.6}, Column(3))
        Assert.Equal(Color.Green, form.DataGridView1.Rows(4).Cells(3).Style.BackColor)
        Assert.Equal(Color.Red, form.DataGridView1.Rows(5).Cells(3).Style.BackColor)
        Assert.Contains(" 1 miejscach", Assert.Single(messages))
    End Sub

    <Fact>
    Public Sub ObliczCountsRowsWithoutDaneAsExAnteAndClearsOldResults()
        FillSixRows()
        FillGrid({"", "16"})
        Oblicz("2")
        ' The seventh row has no Dane, so it adds nothing to the sample or test count and gets no
        ' ratio. Its forecast cell is marked LightYellow instead.
        Assert.Equal(New Object() {Nothing, Nothing, Nothing, Nothing, 0.64, 1.6, Nothing}, Column(3))
        Assert.Equal(Color.LightYellow, form.DataGridView1.Rows(6).Cells(1).Style.BackColor)
        ' A second run keeps four columns rather than adding them again. With test length 1 the
        ' sample is 5 rows with mean 7.25 / 5 = 1.45, so row 5 gives 4 / 1.45 = 2.7586 and row 4
        ' loses both its value and its colour.
        Oblicz("1")
        Assert.Equal(4, form.DataGridView1.ColumnCount)
        Assert.Equal("5", form.Label6.Text)
        Assert.Equal(New Object() {Nothing, Nothing, Nothing, Nothing, Nothing, 2.7586, Nothing}, Column(3))
        Assert.Equal(Color.White, form.DataGridView1.Rows(4).Cells(3).Style.BackColor)
    End Sub

    <Fact>
    Public Sub ObliczRejectsZeroNonNumericAndTestLengthsThatLeaveNoSample()
        FillSixRows()
        Oblicz("0")
        Oblicz("abc")
        ' Zero and a non-number are refused before any result column is added.
        Assert.Equal(2, form.DataGridView1.ColumnCount)
        ' A test length of 7 is more than the six rows, so no sample is left. Three messages and
        ' no ratios follow.
        Oblicz("7")
        Assert.Equal(3, messages.Count)
        Assert.All(messages, Sub(m) Assert.StartsWith("Nie można obliczać", m))
        Assert.All(Column(3), Sub(value) Assert.Null(value))
    End Sub

    <Fact>
    Public Sub ZerujEmptiesTheGridAndBringsBackTheNewRow()
        FillSixRows()
        Oblicz("2")
        form.Button2.PerformClick()
        Assert.Equal(0, Column(0).Length)
        Assert.True(form.DataGridView1.Rows(0).IsNewRow)
    End Sub

    <Fact>
    Public Sub ZerujWithZachowajDaneKeepsAllActualValues()
        FillGrid({"9", "10"})
        ' With the checkbox set, the clear keeps column 0 and empties the forecasts.
        form.CheckBox1.Checked = True
        form.Button2.PerformClick()
        Assert.Equal(New Object() {"9"}, Column(0))
        Assert.Equal(New Object() {Nothing}, Column(1))
        form.DataGridView1.Rows.Clear()
        FillSixRows()
        ' The current cell is put on the new row before the run, to check that the clear still
        ' leaves that row as the new row.
        form.DataGridView1.CurrentCell = form.DataGridView1.Rows(6).Cells(0)
        Oblicz("2")
        form.Button2.PerformClick()
        Assert.Equal(New Object() {"10", "12", "11", "13", "14", "15"}, Column(0))
        For index = 1 To 3
            Assert.All(Column(index), Sub(value) Assert.Null(value))
        Next
        Assert.True(form.DataGridView1.Rows(6).IsNewRow)
    End Sub

    <Fact>
    Public Sub WklejPutsTheClipboardIntoTheChosenColumns()
        PutsTextIntoTheChosenColumns(Sub(text)
                                         ' The empty answer matches the one question asked before
                                         ' the column choice when pasting.
                                         Clipboard.SetText(text)
                                         ChooseFromMenu("Wklej")
                                     End Sub, "")
    End Sub

    <Fact>
    Public Sub DroppedTextGoesIntoTheChosenColumns()
        PutsTextIntoTheChosenColumns(Sub(text) Raise("OnDragDrop", New DragEventArgs(New DataObject(DataFormats.Text, text), 0, 5, 5, DragDropEffects.Copy, DragDropEffects.Copy)))
    End Sub

    <Fact>
    Public Sub DragEnterAcceptsTextOnly()
        Dim text As New DragEventArgs(New DataObject(DataFormats.Text, "10"), 0, 5, 5, DragDropEffects.All, DragDropEffects.None)
        ' The picture's effect starts at Copy, so the None result shows the handler cleared it
        ' rather than leaving it untouched.
        Dim picture As New DragEventArgs(New DataObject(DataFormats.Bitmap, New Bitmap(1, 1)), 0, 5, 5, DragDropEffects.All, DragDropEffects.Copy)
        Raise("OnDragEnter", text)
        Raise("OnDragEnter", picture)
        Assert.Equal(DragDropEffects.Copy, text.Effect)
        Assert.Equal(DragDropEffects.None, picture.Effect)
    End Sub

    <Fact>
    Public Sub KopiujPutsTheSelectedCellsOnTheClipboard()
        FillGrid({"10", "11"}, {"12", "12.5"})
        Clipboard.Clear()
        form.DataGridView1.ClearSelection()
        form.DataGridView1.Rows(1).Cells(0).Selected = True
        form.DataGridView1.Rows(1).Cells(1).Selected = True
        ChooseFromMenu("Kopiuj")
        ' TrimEnd drops any line break after the copied row, so only the tab-joined cell values
        ' are compared.
        Assert.Equal("12" & vbTab & "12.5", Clipboard.GetText().TrimEnd())
    End Sub
End Class
