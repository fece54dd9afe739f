Public Class Form1Tests

    Private Shared ReadOnly Glider As Point() = {New Point(2, 1), New Point(3, 2), New Point(1, 3), New Point(2, 3), New Point(3, 3)}

    ''' <summary>Raises a protected event method, such as OnClick or OnKeyUp, as Windows Forms does.</summary>
    Private Shared Sub Raise(ByVal target As Control, ByVal method As String, ByVal e As EventArgs)
        GetType(Control).GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, {e})
    End Sub

    Private Shared Function Pixel(ByVal main As Form1, ByVal x As Integer, ByVal y As Integer) As Integer
        Return CType(main.PanelDraw.Image, Bitmap).GetPixel(x, y).ToArgb
    End Function

    <Fact>
    Public Sub Start_ShowsTheSquareFieldWithTheMenuAndExamplesWindows()
        Run(Sub(main, menu)
                Dim examples As Examples = LifeGame.My.MyProject.Forms.Examples
                Assert.True(menu.Visible And examples.Visible)
                Assert.Equal(New Point(Screen.PrimaryScreen.Bounds.Right - menu.Width - 20, 20), menu.Location)
                Assert.Equal(menu.Height + 20, examples.Top)
                Assert.Equal("Квадратні", menu.ComboBox1.SelectedItem)
                Assert.Equal({4, 10, 10, 30}, {main.type, main.m, main.n, main.d})
                Assert.Equal({2.0, 3.0, 3.0, 3.0}, {main.aliveMin, main.aliveMax, main.appearMin, main.appearMax})
                ' The grid line between the first two columns, and an empty cell beside it.
                Assert.Equal(main.GridColor.ToArgb, Pixel(main, 30, 15))
                Assert.Equal(main.BackgroundColor.ToArgb, Pixel(main, 15, 15))
            End Sub)
    End Sub

    ' (x, y) is the cell's centre, (ex, ey) a point of the cell near its edge.
    <Theory>
    <InlineData("Трикутні", 2, 2, 30, 35, 22, 28)>
    <InlineData("Квадратні", 3, 2, 65, 45, 62, 32)>
    <InlineData("Шестикутні", 2, 1, 45, 26, 35, 26)>
    Public Sub Click_TogglesAndDrawsTheCellUnderTheCursor(ByVal grid As String, ByVal i As Integer, ByVal j As Integer, ByVal x As Integer, ByVal y As Integer, ByVal ex As Integer, ByVal ey As Integer)
        Run(Sub(main, menu)
                menu.ComboBox1.SelectedItem = grid
                Cursor.Position = main.PanelDraw.PointToScreen(New Point(x, y))
                Raise(main.PanelDraw, "OnClick", EventArgs.Empty)
                Assert.Equal({New Point(i, j)}, Live(main))
                Assert.Equal("Популяція: 1", menu.LabPopulation.Text)
                Assert.Equal("Концентрація: 1%", menu.LabConc.Text)
                Assert.Equal(main.CellColor.ToArgb, Pixel(main, x, y))
                Assert.Equal(main.CellColor.ToArgb, Pixel(main, ex, ey))
                Raise(main.PanelDraw, "OnClick", EventArgs.Empty)
                Assert.Empty(Live(main))
                Assert.Equal(main.BackgroundColor.ToArgb, Pixel(main, x, y))
            End Sub)
    End Sub

    <Fact>
    Public Sub MenuControls_SetGridSizesTorusFarNeighboursAndRules()
        Run(Sub(main, menu)
                menu.ComboBox1.SelectedItem = "Шестикутні"
                Assert.Equal({6, 15}, {main.type, main.d})
                menu.ComboBox1.SelectedItem = "Трикутні"
                Assert.Equal({3, 30}, {main.type, main.d})
                menu.NumericUpDown3.Value = 20
                menu.NumericUpDown4.Value = 7
                Assert.Equal({20, 7}, {main.m, main.n})
                Assert.Equal(New Size(320, 187), main.PanelDraw.Size)
                menu.CheckBox1.Checked = True
                menu.CheckBox2.Checked = True
                Assert.True(main.Tor And main.farnb)
                menu.NumericUpDown6.Value = 1
                menu.NumericUpDown7.Value = 4
                menu.NumericUpDown8.Value = 2
                menu.NumericUpDown9.Value = 5
                Assert.Equal({1.0, 4.0, 2.0, 5.0}, {main.aliveMin, main.aliveMax, main.appearMin, main.appearMax})
            End Sub)
    End Sub

    <Fact>
    Public Sub Generation_Squares_FollowTheRulesAndWrapOnlyOnATorus()
        Run(Sub(main, menu)
                LoadLif(main, 4, 10, 10, "2|3|3|3", New Point(4, 5), New Point(5, 5), New Point(6, 5))
                main.Generation()
                Assert.Equal({New Point(5, 4), New Point(5, 5), New Point(5, 6)}, Live(main))
                Assert.Equal(3, main.Population)
                ' A blinker standing on the first column.
                Dim edge As Point() = {New Point(1, 4), New Point(1, 5), New Point(1, 6)}
                LoadLif(main, 4, 10, 10, "2|3|3|3", edge)
                main.Generation()
                Assert.Equal({New Point(1, 5), New Point(2, 5)}, Live(main))
                Assert.Equal(2, main.Population)
                menu.CheckBox1.Checked = True
                LoadLif(main, 4, 10, 10, "2|3|3|3", edge)
                main.Generation()
                Assert.Equal({New Point(1, 5), New Point(2, 5), New Point(10, 5)}, Live(main))
            End Sub)
    End Sub

    <Fact>
    Public Sub Generation_Triangles_CountTwelveNeighbours()
        Run(Sub(main, menu)
                ' Birth and survival on exactly one live neighbour: a lone cell dies and its twelve
                ' neighbours are born, five on the row its flat side faces, three on the other.
                LoadLif(main, 3, 10, 10, "1|1|1|1", New Point(5, 5))
                main.Generation()
                Assert.Equal({New Point(3, 4), New Point(3, 5), New Point(4, 4), New Point(4, 5), New Point(4, 6), New Point(5, 4),
                              New Point(5, 6), New Point(6, 4), New Point(6, 5), New Point(6, 6), New Point(7, 4), New Point(7, 5)}, Live(main))
                Assert.Equal(12, main.Population)
                menu.CheckBox1.Checked = True
                LoadLif(main, 3, 10, 10, "1|1|1|1", New Point(1, 1))
                main.Generation()
                Assert.Equal({New Point(1, 2), New Point(1, 10), New Point(2, 1), New Point(2, 2), New Point(2, 10), New Point(3, 1),
                              New Point(3, 10), New Point(9, 1), New Point(9, 10), New Point(10, 1), New Point(10, 2), New Point(10, 10)}, Live(main))
                ' Without the torus the last column of the widest field has no neighbours beyond it.
                menu.CheckBox1.Checked = False
                LoadLif(main, 3, 199, 3, "1|1|1|1", New Point(199, 2))
                main.Generation()
                Assert.Equal(7, main.Population)
            End Sub)
    End Sub

    <Fact>
    Public Sub Generation_Hexagons_CountNearAndFarNeighbours()
        Run(Sub(main, menu)
                Dim inner As List(Of Point) = Nothing
                LoadLif(main, 6, 10, 10, "1|1|1|1", New Point(5, 5))
                main.Generation()
                Assert.Equal({New Point(4, 4), New Point(4, 5), New Point(5, 4), New Point(5, 6), New Point(6, 4), New Point(6, 5)}, Live(main))
                menu.CheckBox1.Checked = True
                LoadLif(main, 6, 10, 10, "1|1|1|1", New Point(1, 1))
                main.Generation()
                Assert.Equal({New Point(1, 2), New Point(1, 10), New Point(2, 1), New Point(2, 10), New Point(10, 1), New Point(10, 10)}, Live(main))
                ' The torus looks the same from every cell: three generations from (1, 8) are those from (5, 5), shifted.
                For Each start As Point In {New Point(5, 5), New Point(1, 8)}
                    LoadLif(main, 6, 10, 10, "1|2|1|1", start)
                    main.Generation()
                    main.Generation()
                    main.Generation()
                    If start.X = 5 Then inner = Live(main).Select(Function(p) New Point((p.X + 5) Mod 10 + 1, (p.Y + 2) Mod 10 + 1)).OrderBy(Function(p) p.X).ThenBy(Function(p) p.Y).ToList
                Next
                Assert.Equal(inner, Live(main))
                ' Birth only with no live neighbour at all: the near and the far ring (0.3 each) stay empty.
                menu.CheckBox1.Checked = False
                menu.CheckBox2.Checked = True
                LoadLif(main, 6, 10, 10, "0|0|0|0", New Point(5, 5))
                main.Generation()
                Dim empty As New List(Of Point)
                For i As Integer = 1 To 10
                    For j As Integer = 1 To 10
                        If Not main.a(i, j) Then empty.Add(New Point(i, j))
                    Next
                Next
                Assert.Equal({New Point(3, 5), New Point(4, 3), New Point(4, 4), New Point(4, 5), New Point(4, 6), New Point(5, 4),
                              New Point(5, 6), New Point(6, 3), New Point(6, 4), New Point(6, 5), New Point(6, 6), New Point(7, 5)}, empty)
                Assert.Equal(88, main.Population)
            End Sub)
    End Sub

    <Fact>
    Public Sub StartStop_RunsGenerationsOnTheTimer_F9AndF10()
        Run(Sub(main, menu)
                LoadLif(main, 4, 10, 10, "2|3|3|3", New Point(4, 5), New Point(5, 5), New Point(6, 5))
                menu.Button3.PerformClick()
                Assert.True(main.NowModeling)
                Assert.Equal("Зупинити", menu.Button3.Text)
                Assert.False(menu.GroupBox4.Enabled Or menu.GroupBox6.Enabled Or menu.Button7.Enabled)
                Dim until As Date = Now.AddSeconds(10)
                Do While main.moves < 3 And Now < until
                    Application.DoEvents()
                    Thread.Sleep(10)
                Loop
                menu.Button3.PerformClick()
                Assert.True(main.moves >= 3)
                Assert.Equal("Ходи:" & main.moves, menu.Label7.Text)
                Assert.Equal("Популяція: 3", menu.LabPopulation.Text)
                Assert.False(main.NowModeling)
                Assert.Equal("Почати", menu.Button3.Text)
                Assert.True(menu.GroupBox4.Enabled And menu.GroupBox6.Enabled And menu.Button7.Enabled)
                Dim moves As Integer = main.moves
                Raise(main, "OnKeyUp", New KeyEventArgs(Keys.F10))
                Assert.Equal(moves + 1, main.moves)
                Raise(main, "OnKeyUp", New KeyEventArgs(Keys.F9))
                Assert.True(main.NowModeling)
                Raise(main, "OnKeyUp", New KeyEventArgs(Keys.F9))
                Assert.False(main.NowModeling)
            End Sub)
    End Sub

    <Fact>
    Public Sub PeriodSearch_CountsGenerationsUntilStopped()
        Run(Sub(main, menu)
                LoadLif(main, 4, 10, 10, "2|3|3|3", Glider)
                menu.Button8.PerformClick()
                Assert.True(main.SearchForPeriod)
                Assert.Equal(0, main.periodcounter)
                main.Generation()
                main.Generation()
                main.Generation()
                Assert.Equal("Зупинити пошук періоду(2)", menu.Button8.Text)
                menu.Button8.PerformClick()
                Assert.False(main.SearchForPeriod)
                Assert.Equal("Пошук періоду", menu.Button8.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub RandomFill_FillsTheShareOfLiveCellsSet()
        Run(Sub(main, menu)
                menu.NumericUpDown1.Value = 100
                menu.Button7.PerformClick()
                Assert.Equal(100, main.Population)
                Assert.Equal("Концентрація: 100%", menu.LabConc.Text)
                Assert.Equal(main.CellColor.ToArgb, Pixel(main, 15, 15))
                menu.NumericUpDown1.Value = 50
                menu.Button7.PerformClick()
                Assert.InRange(main.Population, 20, 80)
                Assert.Equal(main.Population, Live(main).Count)
                menu.NumericUpDown1.Value = 0
                menu.Button7.PerformClick()
                Assert.Equal(0, main.Population)
            End Sub)
    End Sub

    <Fact>
    Public Sub LoadFromFile_Lif_SetsGridSizesRulesAndCellsInFormAndMenu()
        Run(Sub(main, menu)
                LoadLif(main, 6, 12, 7, "1|4|2|5", New Point(3, 2), New Point(12, 7))
                Assert.Equal({6, 12, 7, 15}, {main.type, main.m, main.n, main.d})
                Assert.Equal({1.0, 4.0, 2.0, 5.0}, {main.aliveMin, main.aliveMax, main.appearMin, main.appearMax})
                Assert.Equal({New Point(3, 2), New Point(12, 7)}, Live(main))
                Assert.Equal(2, main.Population)
                Assert.Equal("Шестикутні", menu.ComboBox1.SelectedItem)
                Assert.Equal({12D, 7D, 1D, 4D, 2D, 5D}, {menu.NumericUpDown3.Value, menu.NumericUpDown4.Value, menu.NumericUpDown6.Value,
                                                         menu.NumericUpDown7.Value, menu.NumericUpDown8.Value, menu.NumericUpDown9.Value})
            End Sub)
    End Sub

    <Fact>
    Public Sub Decoding_Rle_ReadsHeaderRuleRunsAndRows()
        Run(Sub(main, menu)
                main.Decoding("#C two rows" & vbCrLf & "x = 5, y = 3, rule = B36/S23" & vbCrLf & "2bo$3o!" & vbCrLf)
                Assert.Equal({4, 5, 3}, {main.type, main.m, main.n})
                Assert.Equal({2.0, 3.0, 3.0, 6.0}, {main.aliveMin, main.aliveMax, main.appearMin, main.appearMax})
                Assert.Equal({New Point(1, 2), New Point(2, 2), New Point(3, 1), New Point(3, 2)}, Live(main))
                Assert.Equal({5D, 3D, 2D, 3D, 3D, 6D}, {menu.NumericUpDown3.Value, menu.NumericUpDown4.Value, menu.NumericUpDown6.Value,
                                                        menu.NumericUpDown7.Value, menu.NumericUpDown8.Value, menu.NumericUpDown9.Value})
                ' Without a rule Conway's rules apply, and sizes over 199 are capped.
                main.Decoding("x = 300, y = 2" & vbCrLf & "o!")
                Assert.Equal({199, 2}, {main.m, main.n})
                Assert.Equal({2.0, 3.0, 3.0, 3.0}, {main.aliveMin, main.aliveMax, main.appearMin, main.appearMax})
                Assert.Equal({New Point(1, 1)}, Live(main))
                ' Lines may end with a bare line feed, and a count before '$' skips that many rows.
                main.Decoding("#C lf" & vbLf & "x = 3, y = 4" & vbLf & "o2$2bo!" & vbLf)
                Assert.Equal({New Point(1, 1), New Point(3, 3)}, Live(main))
            End Sub)
    End Sub

    <Fact>
    Public Sub Examples_ListsAndLoadsEachExample_WhichLivesOn()
        Run(Sub(main, menu)
                Dim list As ListBox = LifeGame.My.MyProject.Forms.Examples.ListBox1
                Assert.Equal({"Glider.rle", "Hexagons.lif", "Triangles.lif"}, list.Items.Cast(Of String)())
                For Each example As Integer() In {New Integer() {0, 4, 20}, New Integer() {1, 6, 12}, New Integer() {2, 3, 12}}
                    list.SelectedIndex = example(0)
                    Raise(list, "OnClick", EventArgs.Empty)
                    Assert.Equal({example(1), example(2)}, {main.type, main.m})
                    Assert.Equal(example(2), menu.NumericUpDown3.Value)
                    For k As Integer = 1 To 20
                        main.Generation()
                    Next
                    Assert.True(main.Population > 0)
                Next
            End Sub)
    End Sub

    <Fact>
    Public Sub WindowsMenu_HidesAndShowsTheMenuAndExamples_KeepingTheFieldsValues()
        Run(Sub(main, menu)
                LoadLif(main, 6, 12, 7, "1|4|2|5")
                main.МенюToolStripMenuItem.PerformClick()
                Assert.False(menu.Visible Or main.МенюToolStripMenuItem.Checked)
                ' A generation writes the labels of a new, hidden menu window; the field stays.
                main.Generation()
                Assert.Equal({6, 12, 7}, {main.type, main.m, main.n})
                main.МенюToolStripMenuItem.PerformClick()
                Dim shown As FormMenu = LifeGame.My.MyProject.Forms.FormMenu
                Assert.True(shown.Visible And main.МенюToolStripMenuItem.Checked)
                Assert.Equal("Шестикутні", shown.ComboBox1.SelectedItem)
                Assert.Equal({12D, 7D, 1D, 4D}, {shown.NumericUpDown3.Value, shown.NumericUpDown4.Value, shown.NumericUpDown6.Value, shown.NumericUpDown7.Value})
                Assert.Equal({1.0, 4.0, 2.0, 5.0}, {main.aliveMin, main.aliveMax, main.appearMin, main.appearMax})
                Assert.False(main.NotReactionOnActions)
                main.ПрикладиToolStripMenuItem.PerformClick()
                Assert.False(LifeGame.My.MyProject.Forms.Examples.Visible)
                main.ПрикладиToolStripMenuItem.PerformClick()
                Assert.True(LifeGame.My.MyProject.Forms.Examples.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub Help_OpensEachPageInTheHelpWindow_AndTheAboutBox()
        Run(Sub(main, menu)
                Dim help As WebBrowser = LifeGame.My.MyProject.Forms.WebBrowser
                Raise(main, "OnKeyUp", New KeyEventArgs(Keys.F1))
                Assert.True(help.Visible)
                Assert.Equal("Інструкція коритувача", help.Text)
                main.ИндексToolStripMenuItem.PerformClick()
                Assert.Equal("Опис програми", help.Text)
                main.ПоискToolStripMenuItem.PerformClick()
                Assert.Equal("Що таке гра ""Життя""", help.Text)
                main.ОпрограммеToolStripMenuItem.PerformClick()
                Dim about As AboutBox1 = LifeGame.My.MyProject.Forms.AboutBox1
                Assert.True(about.Visible)
                Assert.StartsWith("Версія ", about.LabelVersion.Text)
            End Sub)
    End Sub
End Class
