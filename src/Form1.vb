''' <summary>
''' Builds a report on how well column 1 (Prognozy) tracks column 0 (Dane) in the grid, ending in a
''' Janus coefficient for each row of a user-given test window at the bottom of the grid. Button1
''' switches off the grid's placeholder new row and adds two read-only result columns. It writes
''' each row's squared difference, averages it over the rows before the window, and divides running
''' averages inside the window by that mean. Button2 switches the placeholder row back on and clears
''' data. Text reaches the grid by drag and drop, through a right-click menu, or by Ctrl+V; all
''' three run the same prompt-and-fill steps, and their row bounds count the placeholder row. The
''' colors Button1 paints on cells match the four text boxes colored at load.
''' </summary>
Public Class Form1

    ''' <summary>
    ''' Holds the context menu built on the latest right-click, so the next right-click can dispose
    ''' it before making a new one.
    ''' </summary>
    Dim buttonmenu As ContextMenuStrip
    ''' <summary>
    ''' Runs AllowUserToAddRows = True first, so the placeholder row that Button1 removed is back
    ''' before anything else; the fill code's Count - 2 bounds rely on it. With CheckBox1 checked,
    ''' column 0 is kept and the other cells are emptied. Otherwise every row goes. Columns 2 and 3
    ''' are never removed, so the next Button1 run takes its clearing branch rather than adding them
    ''' again.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        DataGridView1.AllowUserToAddRows = True
        If CheckBox1.Checked = True Then
            ' Rows.Count is read after the placeholder row is restored, so this loop also visits
            ' that row.
            For i = 0 To DataGridView1.Rows.Count - 1 Step +1
                DataGridView1.Rows.Item(i).Cells(1).Value = Nothing
                ' The result columns exist only after the first Oblicz.
                If DataGridView1.ColumnCount > 2 Then
                    DataGridView1.Rows.Item(i).Cells(2).Value = Nothing
                    DataGridView1.Rows.Item(i).Cells(3).Value = Nothing
                End If
            Next
        Else
            ' Clear removes rows only; the result columns and their headers stay.
            DataGridView1.Rows.Clear()
        End If

    End Sub

    ''' <summary>
    ''' Works in a fixed order: read and check the test length, drop the placeholder row, prepare
    ''' columns 2 and 3, fill column 2 for every row, average column 2 over the sample rows, then
    ''' fill column 3 across the test window and count the values that reach 1.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim Okres_Testowania As String
        Dim licznosc, licznosczlych As Integer
        Okres_Testowania = InputBox(prompt:="Podaj długość okresu testowania", Title:="długość okresu testowania")
        ' Any non-numeric answer, including the empty string InputBox returns on Cancel, becomes 0
        ' so that the check below rejects it.
        If IsNumeric(Okres_Testowania) = False Then Okres_Testowania = 0
        If Okres_Testowania <= 0 Or IsNumeric(Okres_Testowania) = False Then
            MsgBox("Nie można obliczać współczynnika Janusowego dla okresu testowania równego bądź mniejszego od 0.")
        Else
            ' With the placeholder new row gone, Rows.Count counts only data rows. Both window
            ' bounds below depend on that. Leaving no current cell in the new row keeps Mono from
            ' turning the last data row into the new row when Zeruj turns it back on.
            DataGridView1.CurrentCell = Nothing
            DataGridView1.AllowUserToAddRows = False
            If DataGridView1.ColumnCount = 2 Then
                ' Raising ColumnCount from 2 to 4 adds columns 2 and 3 to every row. Marking them
                ' read-only leaves this method as their only writer.
                DataGridView1.ColumnCount = 4
                DataGridView1.Columns.Item(2).Name = "(yt-y*t)^2"
                DataGridView1.Columns.Item(2).ReadOnly = True
                DataGridView1.Columns.Item(3).Name = "Współczynnik Janusowy"
                DataGridView1.Columns.Item(3).ReadOnly = True
            Else
                ' On later runs the columns already exist, so the old results and the column 3
                ' colors are wiped row by row.
                For i = 0 To DataGridView1.Rows.Count - 1 Step +1
                    DataGridView1.Rows.Item(i).Cells(2).Value = Nothing
                    DataGridView1.Rows.Item(i).Cells(3).Value = Nothing
                    DataGridView1.Rows.Item(i).Cells(3).Style.BackColor = Color.White 'Tło kolumny
                Next
            End If
            ' licznosc counts rows whose column 0 is empty; each one moves both window bounds one
            ' row earlier.
            licznosc = 0
            For j = 0 To DataGridView1.Rows.Count - 1 Step +1
                ' A row with no column 0 gets no squared difference, and its column 1 turns
                ' LightYellow. A row with column 0 but no column 1 matches neither branch, so its
                ' column 2 stays empty from the clearing above.
                If ((DataGridView1.Rows.Item(j).Cells(0).Value = Nothing) Or (DataGridView1.Rows.Item(j).Cells(0).Value = "")) Then 'Sekcja Współczynnika Janusowego
                    DataGridView1.Rows.Item(j).Cells(2).Value = Nothing
                    DataGridView1.Rows.Item(j).Cells(1).Style.BackColor = Color.LightYellow 'Pusta komórka kolumny dane
                    licznosc += 1
                ElseIf Not ((DataGridView1.Rows.Item(j).Cells(1).Value = Nothing) Or (DataGridView1.Rows.Item(j).Cells(1).Value = "")) Then
                    ' Cell values are converted late-bound for the subtraction. For example, 5 and
                    ' 3.5 give 1.5 ^ 2 = 2.25, stored rounded to 7 decimal places.
                    DataGridView1.Rows.Item(j).Cells(2).Value = Math.Round((DataGridView1.Rows.Item(j).Cells(0).Value - DataGridView1.Rows.Item(j).Cells(1).Value) ^ 2, 7)
                    DataGridView1.Rows.Item(j).Cells(2).Style.BackColor = Color.GreenYellow
                    DataGridView1.Rows.Item(j).Cells(1).Style.BackColor = Color.LightSkyBlue
                End If
            Next
            Dim suma As Double
            Dim t As Integer
            suma = 0
            t = 0
            ' The sample runs from row 0 up to just before the test window. For example, with 10
            ' data rows, one of them empty in column 0, and a test length of 3, k runs 0 to 10 - 3
            ' - 1 - 1 = 5, which is six rows.
            For k = 0 To DataGridView1.Rows.Count - Okres_Testowania - licznosc - 1 Step +1
                ' Rows missing either input are skipped and not counted in t, so they do not
                ' dilute the mean.
                If (DataGridView1.Rows.Item(k).Cells(0).Value = Nothing) Or (DataGridView1.Rows.Item(k).Cells(1).Value = Nothing) Then
                    Continue For
                End If
                suma += DataGridView1.Rows.Item(k).Cells(2).Value
                t += 1
                DataGridView1.Rows.Item(k).Cells(2).Style.BackColor = Color.Aqua
            Next
            ' With no complete row before the test window there is no sample mean to divide by.
            If t = 0 Then
                MsgBox("Nie można obliczać współczynnika Janusowego bez okresu próby.")
                Exit Sub
            End If
            ' suma now holds the mean squared difference of the sample, and the window calculation
            ' below divides by it.
            suma = suma / t

            ' The labels show the sample mean, the number of sample rows used, and the test
            ' length.
            Label4.Text = suma
            Label6.Text = t
            Dim licznik As Integer
            ' licznik starts at 1 because it counts the current window row as well as the ones
            ' already summed in sumaiter.
            licznik = 1
            Dim sumaiter As Double
            sumaiter = 0
            licznosczlych = 0
            Label7.Text = Okres_Testowania

            ' The window starts right after the last sample row. In the example above, m runs 6 to
            ' 9, so the window holds the test length plus licznosc rows. Rows in it that lack
            ' either input get an empty column 3.
            For m = DataGridView1.Rows.Count - Okres_Testowania - licznosc To DataGridView1.Rows.Count - 1 Step +1
                If DataGridView1.Rows.Item(m).Cells(0).Value = Nothing Or DataGridView1.Rows.Item(m).Cells(1).Value = Nothing Then
                    DataGridView1.Rows.Item(m).Cells(3).Value = Nothing
                Else
                    ' Running mean of the window's squared differences so far, divided by the
                    ' sample mean, rounded to 4 places. With a sample mean of 2 and window values
                    ' 1, 3 and 4, the results are 1 / 1 / 2 = 0.5, then (3 + 1) / 2 / 2 = 1, then
                    ' (4 + 4) / 3 / 2 = 1.3333.
                    DataGridView1.Rows.Item(m).Cells(3).Value = Math.Round(((DataGridView1.Rows.Item(m).Cells(2).Value + sumaiter) / licznik) / suma, 4)
                    ' Only values below 1 are green; exactly 1 counts as red. A sample mean of 0
                    ' gives Infinity or NaN, which fails this test as well, so such rows end up
                    ' red.
                    If DataGridView1.Rows.Item(m).Cells(3).Value < 1 Then
                        DataGridView1.Rows.Item(m).Cells(3).Style.BackColor = Color.Green
                    Else
                        DataGridView1.Rows.Item(m).Cells(3).Style.BackColor = Color.Red
                        licznosczlych += 1
                    End If
                    ' sumaiter is updated after use, so on the next row it holds the total of the
                    ' earlier window rows only.
                    sumaiter += DataGridView1.Rows.Item(m).Cells(2).Value
                    licznik += 1
                End If
            Next
            ' The message appears only when at least one window row reached 1 or more, and it
            ' gives the count.
            If licznosczlych > 0 Then MsgBox("niestety twój modej traci aktualność w " & licznosczlych.ToString & " miejscach. Lepiej wypróbuj inny model")
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' The shell opens the address with whatever handler the system has registered for it.
        Process.Start("http://example-tools.example")

    End Sub


    Private Sub DataGridView1_DragEnter(ByVal sender As Object, ByVal e As DragEventArgs) Handles DataGridView1.DragEnter
        ' Only drags that carry text are accepted, and only as a copy; anything else shows the
        ' no-drop cursor and raises no DragDrop.
        If e.Data.GetDataPresent("Text") Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' Splits the dropped text into lines and asks which column they go to. Choice 0 or 1 fills
    ''' that column from the top (1 after an optional offset); choice 2 splits each line on tabs
    ''' into both columns.
    ''' </summary>
    Private Sub DataGridView1_DragDrop(ByVal sender As Object, ByVal e As DragEventArgs) Handles DataGridView1.DragDrop
        Dim wejscie As String = e.Data.GetData("Text").ToString
        Dim separator As String
        Dim lista() As String
        Dim wciecie As String
        separator = Environment.NewLine
        ' Splits on the running platform's line break. Text ending in a line break yields a last
        ' empty element, which the <> "" checks below skip.
        lista = wejscie.Split(New String() {separator}, StringSplitOptions.None)
        ' Cancel or any non-numeric answer repeats the prompt, so the loop ends only once a number
        ' from 0 to 2 is entered.
        Do

            Dim kolumna As String
            kolumna = InputBox("W którą kolumnę chcesz wstawić nowe dane? " & vbCrLf & "0-pierwsza kolumna z lewej" & vbCrLf & "1-druga kolumna z lewej" & vbCrLf & "2-dwie kolumny." & vbCrLf)

            If IsNumeric(kolumna) Then
                ' An in-range value that matches no branch, such as 0.5, still reaches Exit Do, so
                ' nothing is inserted.
                If (kolumna <> "" And kolumna >= 0 And kolumna <= 2) Then
                    If (kolumna = 0) Then
                        Dim indeks As Integer
                        indeks = Convert.ToInt32(kolumna)
                        For p = 0 To lista.Length - 1 Step +1
                            If (lista(p) <> "") Then
                                ' With the placeholder row counted, Count - 2 is the last data
                                ' row's index. When line p lies past it, one row is added before
                                ' writing.
                                If (DataGridView1.Rows.Count - 2 < p) Then
                                    DataGridView1.Rows.Add()
                                    DataGridView1.Rows.Item(p).Cells(indeks).Value = lista(p)
                                Else
                                    DataGridView1.Rows.Item(p).Cells(indeks).Value = lista(p)
                                End If
                            End If
                        Next p
                    ElseIf (kolumna = 1) Then
                        ' The offset shifts column 1 down by that many rows relative to line
                        ' numbering; a non-numeric answer means no shift.
                        wciecie = InputBox("Wpisz wielkość wcięcia." & vbCrLf & " (Tylko jeśli kopiujesz dane z Excela)", Title:="Wielkosc wciecia")
                        If IsNumeric(wciecie) = False Then wciecie = 0
                        ' Makes sure rows 0 to wciecie - 1 exist, adding one row per missing
                        ' index, before the shifted lines are written.
                        For y = 0 To wciecie - 1 Step +1
                            If (DataGridView1.Rows.Count - 2 < y) Then
                                DataGridView1.Rows.Add()
                            Else
                            End If
                        Next
                        Dim indeks As Integer
                        indeks = Convert.ToInt32(kolumna)
                        For p = 0 To lista.Length - 1 Step +1
                            If (lista(p) <> "") Then
                                If (DataGridView1.Rows.Count - 2 < p + wciecie) Then
                                    DataGridView1.Rows.Add()
                                    DataGridView1.Rows.Item(p + wciecie).Cells(indeks).Value = lista(p)
                                Else
                                    DataGridView1.Rows.Item(p + wciecie).Cells(indeks).Value = lista(p)
                                End If
                            End If
                        Next p
                    ElseIf (kolumna = 2) Then
                        Dim indeks As Integer
                        indeks = Convert.ToInt32(kolumna)
                        For p = 0 To lista.Length - 1 Step +1
                            If (lista(p) <> "") Then
                                Dim separator2 As String
                                separator2 = vbTab
                                Dim dwiekolumny() As String
                                ' The first field goes to Dane, the second to Prognozy, and any
                                ' further fields are dropped. A line without a tab empties Prognozy.
                                dwiekolumny = lista(p).Split(New String() {separator2}, StringSplitOptions.None)
                                ReDim Preserve dwiekolumny(1)
                                ' Both columns of row p are written together, so a line with a
                                ' single field leaves column 1 empty for that row.
                                If (DataGridView1.Rows.Count - 2 < p) Then
                                    DataGridView1.Rows.Add()
                                    DataGridView1.Rows.Item(p).Cells(0).Value = dwiekolumny(0)
                                    DataGridView1.Rows.Item(p).Cells(1).Value = dwiekolumny(1)
                                Else
                                    DataGridView1.Rows.Item(p).Cells(0).Value = dwiekolumny(0)
                                    DataGridView1.Rows.Item(p).Cells(1).Value = dwiekolumny(1)
                                End If
                            End If
                        Next p
                    End If
                    Exit Do
                End If
            End If
        Loop
    End Sub

    ''' <summary>
    ''' These are the same four colors Button1 paints on cells: Aqua for sample rows, GreenYellow
    ''' for computed column 2 cells, LightYellow for column 1 where column 0 is empty, and
    ''' LightSkyBlue for column 1 of computed rows.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TextBox1.BackColor = Color.Aqua
        TextBox2.BackColor = Color.GreenYellow
        TextBox3.BackColor = Color.LightYellow
        TextBox4.BackColor = Color.LightSkyBlue
    End Sub

    ''' <summary>
    ''' Only a right button release shows the menu. Each release builds a fresh menu with fresh
    ''' handlers, so the previous menu is disposed first.
    ''' </summary>
    Private Sub DataGridView1_MouseUp(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseUp
        If (e.Button = MouseButtons.Right) Then
            ' Each right-click makes a new menu; the one shown before is closed by then.
            If buttonmenu IsNot Nothing Then buttonmenu.Dispose()
            buttonmenu = New ContextMenuStrip()
            Dim itemPaste As ToolStripItem
            itemPaste = buttonmenu.Items.Add("Wklej")
            ' menuChoice reads the Tag to tell the items apart: 1 pastes and 2 copies.
            itemPaste.Tag = 1
            AddHandler itemPaste.Click, AddressOf Me.menuChoice
            Dim itemCopy As ToolStripItem
            itemCopy = buttonmenu.Items.Add("Kopiuj")
            itemCopy.Tag = 2
            AddHandler itemCopy.Click, AddressOf Me.menuChoice
            ' e.Location is relative to the grid, so the menu opens at the pointer.
            buttonmenu.Show(DataGridView1, e.Location)
        End If
    End Sub

    ''' <summary>
    ''' Shared Click handler for both menu items. It casts the sender back to a menu item and
    ''' branches on its Tag. Pasting follows the same prompt-and-fill steps as DragDrop but first
    ''' asks for a separator.
    ''' </summary>
    Private Sub menuChoice(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim item As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        Dim val As Integer = CInt(item.Tag)
        Select Case val
            Case Is = 1
                If Clipboard.ContainsText Then
                    Dim wejscie As String = Clipboard.GetText
                    Dim lista3() As String
                    Dim separator As String
                    ' An empty answer splits the clipboard text on line breaks; anything else is
                    ' used as the exact separator string.
                    separator = InputBox("Wprowadź znak separatora. (pozostawienie pustego pola oznacza użycie tabulatora)", Title:="")
                    If separator = "" Then
                        lista3 = wejscie.Split(New String() {Environment.NewLine}, StringSplitOptions.None)
                    Else
                        lista3 = wejscie.Split(New String() {separator}, StringSplitOptions.None)
                    End If

                    Do

                        Dim kolumna As String
                        kolumna = InputBox("W którą kolumnę chcesz wstawić nowe dane? " & vbCrLf & "0-pierwsza kolumna z lewej" & vbCrLf & "1-druga kolumna z lewej" & vbCrLf & "2-dwie kolumny." & vbCrLf)

                        If IsNumeric(kolumna) Then
                            ' Same range check and branches as in DragDrop: Cancel repeats the
                            ' prompt, and an in-range fraction exits without inserting anything.
                            If (kolumna <> "" And kolumna >= 0 And kolumna <= 2) Then
                                If (kolumna = 0) Then
                                    Dim indeks As Integer
                                    indeks = Convert.ToInt32(kolumna)
                                    For p = 0 To lista3.Length - 1 Step +1
                                        If (lista3(p) <> "") Then
                                            ' As in DragDrop, this bound counts the placeholder
                                            ' row, so Count - 2 is the last data row.
                                            If (DataGridView1.Rows.Count - 2 < p) Then
                                                DataGridView1.Rows.Add()
                                                DataGridView1.Rows.Item(p).Cells(indeks).Value = lista3(p)
                                            Else
                                                DataGridView1.Rows.Item(p).Cells(indeks).Value = lista3(p)
                                            End If
                                        End If
                                    Next p
                                ElseIf (kolumna = 1) Then
                                    Dim wciecie As String
                                    wciecie = InputBox("Wpisz wielkość wcięcia." & vbCrLf & " (Tylko jeśli kopiujesz dane z Excela)", Title:="Wielkosc wciecia")
                                    If IsNumeric(wciecie) = False Then wciecie = 0
                                    ' Adds rows until rows 0 to wciecie - 1 exist, so the shifted
                                    ' writes below start on an existing row.
                                    For y = 0 To wciecie - 1 Step +1
                                        If (DataGridView1.Rows.Count - 2 < y) Then
                                            DataGridView1.Rows.Add()
                                        Else
                                        End If
                                    Next
                                    Dim indeks As Integer
                                    indeks = Convert.ToInt32(kolumna)
                                    For p = 0 To lista3.Length - 1 Step +1
                                        If (lista3(p) <> "") Then
                                            If (DataGridView1.Rows.Count - 2 < p + wciecie) Then
                                                DataGridView1.Rows.Add()
                                                DataGridView1.Rows.Item(p + wciecie).Cells(indeks).Value = lista3(p)
                                            Else
                                                DataGridView1.Rows.Item(p + wciecie).Cells(indeks).Value = lista3(p)
                                            End If
                                        End If
                                    Next p
                                ElseIf (kolumna = 2) Then
                                    Dim indeks As Integer
                                    indeks = Convert.ToInt32(kolumna)
                                    ' Each non-empty element is split on tabs into the two
                                    ' columns, whichever separator was used to split the clipboard
                                    ' text.
                                    For p = 0 To lista3.Length - 1 Step +1
                                        If (lista3(p) <> "") Then
                                            Dim separator2 As String
                                            separator2 = vbTab
                                            Dim dwiekolumny() As String
                                            dwiekolumny = lista3(p).Split(New String() {separator2}, StringSplitOptions.None)
                                            ReDim Preserve dwiekolumny(1)
                                            If (DataGridView1.Rows.Count - 2 < p) Then
                                                DataGridView1.Rows.Add()
                                                DataGridView1.Rows.Item(p).Cells(0).Value = dwiekolumny(0)
                                                DataGridView1.Rows.Item(p).Cells(1).Value = dwiekolumny(1)
                                            Else
                                                DataGridView1.Rows.Item(p).Cells(0).Value = dwiekolumny(0)
                                                DataGridView1.Rows.Item(p).Cells(1).Value = dwiekolumny(1)
                                            End If
                                        End If
                                    Next p
                                End If
                                Exit Do
                            End If
                        End If
                    Loop
                End If
            Case Is = 2
                Try
                    ' Copies the selected cells in the formats the grid provides.
                    ' ExternalException is what the clipboard raises when it cannot be opened,
                    ' typically because another process holds it.
                    Clipboard.SetDataObject(DataGridView1.GetClipboardContent)
                Catch ex As System.Runtime.InteropServices.ExternalException
                    MsgBox("The Clipboard could not be accessed. Please try again.")
                End Try
        End Select
    End Sub

    ''' <summary>
    ''' Keyboard twin of the context menu: Ctrl+C copies the selection, Ctrl+V runs the same paste
    ''' prompts as menuChoice, and Ctrl+X does nothing.
    ''' </summary>
    Private Sub dgv_dane_KeyUp(sender As Object, e As KeyEventArgs) Handles DataGridView1.KeyUp
        ' Equality, not a bit test, so the branch runs only when Ctrl is held alone; Ctrl+Shift+V
        ' or Ctrl+Alt+C do nothing here.
        If Control.ModifierKeys = Keys.Control Then
            Select Case e.KeyCode

                ' Ctrl+X is caught so it falls into no other case, but nothing happens.
                Case Keys.X

                Case Keys.C

                    ' Copies only when at least one cell is selected.
                    If DataGridView1.GetCellCount(DataGridViewElementStates.Selected) > 0 Then
                        Try
                            Clipboard.SetDataObject(DataGridView1.GetClipboardContent)
                        Catch ex As System.Runtime.InteropServices.ExternalException
                            MsgBox("The Clipboard could not be accessed. Please try again.")
                        End Try
                    End If

                Case Keys.V

                    If Clipboard.ContainsText Then
                        Dim wejscie As String = Clipboard.GetText
                        Dim lista3() As String
                        Dim separator As String
                        ' As in menuChoice, an empty answer splits on line breaks and any other
                        ' text is used as the separator.
                        separator = InputBox("Wprowadź znak separatora. (pozostawienie pustego pola oznacza użycie tabulatora)", Title:="")
                        If separator = "" Then
                            lista3 = wejscie.Split(New String() {Environment.NewLine}, StringSplitOptions.None)
                        Else
                            lista3 = wejscie.Split(New String() {separator}, StringSplitOptions.None)
                        End If

                        Do

                            Dim kolumna As String
                            kolumna = InputBox("W którą kolumnę chcesz wstawić nowe dane? " & vbCrLf & "0-pierwsza kolumna z lewej" & vbCrLf & "1-druga kolumna z lewej" & vbCrLf & "2-dwie kolumny." & vbCrLf)

                            ' Same validation loop as the other two paste paths: only a number
                            ' from 0 to 2 ends it.
                            If IsNumeric(kolumna) Then
                                If (kolumna <> "" And kolumna >= 0 And kolumna <= 2) Then
                                    If (kolumna = 0) Then
                                        Dim indeks As Integer
                                        indeks = Convert.ToInt32(kolumna)
                                        For p = 0 To lista3.Length - 1 Step +1
                                            If (lista3(p) <> "") Then
                                                ' Row bound counts the placeholder row; one row is
                                                ' added when line p falls past the last data row.
                                                If (DataGridView1.Rows.Count - 2 < p) Then
                                                    DataGridView1.Rows.Add()
                                                    DataGridView1.Rows.Item(p).Cells(indeks).Value = lista3(p)
                                                Else
                                                    DataGridView1.Rows.Item(p).Cells(indeks).Value = lista3(p)
                                                End If
                                            End If
                                        Next p
                                    ElseIf (kolumna = 1) Then
                                        Dim wciecie As String
                                        wciecie = InputBox("Wpisz wielkość wcięcia." & vbCrLf & " (Tylko jeśli kopiujesz dane z Excela)", Title:="Wielkosc wciecia")
                                        If IsNumeric(wciecie) = False Then wciecie = 0
                                        ' Adds rows until rows 0 to wciecie - 1 exist, as in the
                                        ' other two paste paths.
                                        For y = 0 To wciecie - 1 Step +1
                                            If (DataGridView1.Rows.Count - 2 < y) Then
                                                DataGridView1.Rows.Add()
                                            Else
                                            End If
                                        Next
                                        Dim indeks As Integer
                                        indeks = Convert.ToInt32(kolumna)
                                        For p = 0 To lista3.Length - 1 Step +1
                                            If (lista3(p) <> "") Then
                                                If (DataGridView1.Rows.Count - 2 < p + wciecie) Then
                                                    DataGridView1.Rows.Add()
                                                    DataGridView1.Rows.Item(p + wciecie).Cells(indeks).Value = lista3(p)
                                                Else
                                                    DataGridView1.Rows.Item(p + wciecie).Cells(indeks).Value = lista3(p)
                                                End If
                                            End If
                                        Next p
                                    ElseIf (kolumna = 2) Then
                                        Dim indeks As Integer
                                        indeks = Convert.ToInt32(kolumna)
                                        For p = 0 To lista3.Length - 1 Step +1
                                            If (lista3(p) <> "") Then
                                                Dim separator2 As String
                                                separator2 = vbTab
                                                Dim dwiekolumny() As String
                                                dwiekolumny = lista3(p).Split(New String() {separator2}, StringSplitOptions.None)
                                                ' Pads or trims the split fields to exactly two, as
                                                ' in the DragDrop branch.
                                                ReDim Preserve dwiekolumny(1)
                                                If (DataGridView1.Rows.Count - 2 < p) Then
                                                    DataGridView1.Rows.Add()
                                                    DataGridView1.Rows.Item(p).Cells(0).Value = dwiekolumny(0)
                                                    DataGridView1.Rows.Item(p).Cells(1).Value = dwiekolumny(1)
                                                Else
                                                    DataGridView1.Rows.Item(p).Cells(0).Value = dwiekolumny(0)
                                                    DataGridView1.Rows.Item(p).Cells(1).Value = dwiekolumny(1)
                                                End If
                                            End If
                                        Next p
                                    End If
                                    Exit Do
                                End If
                            End If
                        Loop
                    End If
            End Select
        End If
    End Sub
End Class
