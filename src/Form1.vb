''' <summary>
''' Runs a Life-style cellular automaton on an m by n field of triangular, square or hexagonal
''' cells, and lets the user edit, step, run, save and load it. The current state is in a and the
''' next one in b. Generation counts the live neighbours of the flagged cells, applies the survival
''' range aliveMin..aliveMax and the birth range appearMin..appearMax, keeps Population by
''' increments and then copies b into a. The arrays edit1, edit2 and edit3 limit which cells are
''' evaluated and which are redrawn. OutPut draws through g onto a bitmap that PanelDraw shows, and
''' FitScroll must refresh d2 and d4 after d changes and before drawing.
''' </summary>
Public Class Form1
    Public g As Graphics    'власність Form1
    Public m As Integer = 10      ' ширина (в клітинах)
    Public n As Integer = 10      ' висота (в клітинах)
    ''' <summary>
    ''' LoadFromFile and Decoding set it to d0, or to half of d0 for hexagons, and FitScroll derives
    ''' d2 and d4 from it.
    ''' </summary>
    Public d As Integer      ' довжина сторони клітини
    Public d2 As Integer     ' Половина сторони клітини
    Public d4 As Integer     ' Чверть сторони клітини
    Public d0 As Integer = 30     ' Початковий розмір клітини
    Public plt As Integer    ' Кількість живих клітин після останнього ходу
    ''' <summary>
    ''' A Double because with farnb each far hexagonal neighbour adds 0.3: two near and three far
    ''' live neighbours give 2.9, which falls below a minimum of 3.
    ''' </summary>
    Public sum As Double     ' К сусідів живих у клітини
    ''' <summary>
    ''' Shared scratch coordinates: the click handler stores cell centres here, and Decoding uses
    ''' them as the write position while reading a pattern body.
    ''' </summary>
    Public x As Integer      ' Самі x y dxdy
    Public y As Integer
    Public dx As Integer = 0     ' Зміщення центра похідного
    Public dy As Integer = 0     ' шестикутника клітини


    '  Константи
    Private Const Kor34 As Double = 0.866025403784439 '(\/3)/2
    Private Const Kor2 As Double = 1.4142135623731 ' \/2
    Private Const Kor3 As Double = 1.73205080756888 ' \/3
    'параметри автомату
    Public aliveMin As Double   ' Мінімальна  кількість живих сусідів
    ''' <summary>
    ''' All four bounds are inclusive: a live cell survives when aliveMin &lt;= sum &lt;= aliveMax,
    ''' and a dead one is born when appearMin &lt;= sum &lt;= appearMax.
    ''' </summary>
    Public aliveMax As Double   ' Максимальна кількість живих сусідів
    Public appearMin As Double   ' Мінімальна  кількість мертвих живих сусідів
    Public appearMax As Double   ' Максимальна кількість мертвих живих сусідів

    Public before As Boolean    ' Чи була зміна

    Public Population As Integer = 0 'Кількість живих клітин
    'ПОЧАТОК Клітинний автомат 1

    'матриці 
    Public a(200, 200) As Boolean  ' Поточний стан, вигляд
    ''' <summary>
    ''' Each array spans indices 0 to 200, and cells use 1..m and 1..n. Index 0 and m + 1 or n + 1
    ''' form a border that neighbour lookups read when there is no wrap. b is written only for
    ''' evaluated cells, so a skipped cell keeps its last value there, which matches a because every
    ''' edit of a also flags all cells in edit1.
    ''' </summary>
    Public b(200, 200) As Boolean  ' Наступний стан
    ''' <summary>
    ''' Snapshot of a taken at the start of a period search and compared after each later step.
    ''' </summary>
    Public period(200, 200) As Boolean
    '
    Public edit1(200, 200) As Boolean  ' Що малюємо
    ''' <summary>
    ''' In Generation, edit1 marks the cells to evaluate in this step, edit2 collects each flipped
    ''' cell and its neighbours for the next step, and edit3 marks the cells OutPut must redraw.
    ''' </summary>
    Public edit2(200, 200) As Boolean  ' Що змінили
    Public edit3(200, 200) As Boolean  ' Що затерли(для редагування)
    ''' <summary>
    ''' Increased by each Generation and reset to 0 when a pattern is loaded.
    ''' </summary>
    Public moves As Integer = 0    ' к-ть ходів


    'ілюзія подвійної буферизації
    Private Bmp_Field As Bitmap

    'об'єкти
    Public CanEdit As Boolean = True
    Public Visualsation As Boolean = True
    ''' <summary>
    ''' When True, neighbour indices past an edge go to the opposite side. When False, they land on
    ''' the border cells.
    ''' </summary>
    Public Tor As Boolean = False           'ознака зациклення
    Public DrawRound As Boolean = True
    ''' <summary>
    ''' Set at the end of Form1_Load. The menu toggle handler returns early until then.
    ''' </summary>
    Public FormLoaded As Boolean = False    'прапорець, що форма прогрузилася


    'моделювання
    Public NeedClear As Boolean = False ' потрібно очищення


    Public NowModeling As Boolean = False
    Public StopPressed As Boolean = False
    Public NoBorders As Boolean
    ''' <summary>
    ''' OutPut clears it after every draw, so each full redraw must be requested again.
    ''' </summary>
    Public NeedInFullDrawing As Boolean = True  '(Потрібно Малювати повністю)

    '-----Графічні Об'єкти
    Public GridColor As Color = Color.Black
    Public CellColor As Color = Color.Red
    ''' <summary>
    ''' Replaced with a new brush when the cell colour changes, after the old one is disposed.
    ''' </summary>
    Public FillBrush As Brush = New SolidBrush(CellColor) 'Щітка
    ''' <summary>
    ''' Built in Form1_Load from the form's BackColor, so it is Nothing until Load runs.
    ''' </summary>
    Public ClearBrush As Brush ' Щітка
    Public BackgroundColor As Color
    Public DrawPen As Pen = New Pen(GridColor) 'Пісяючий олівець
    Public nowReding As Boolean = False
    ''' <summary>
    ''' When set, the hexagonal rule also counts a second ring of cells at 0.3 each, and every cell
    ''' is evaluated in every step.
    ''' </summary>
    Public farnb As Boolean = False
    Public SearchForPeriod As Boolean = False
    ''' <summary>
    ''' Increased after every Generation. A snapshot for the period search is taken only on a step
    ''' where it is 0.
    ''' </summary>
    Public periodcounter As Integer = 0


    ''' <summary>
    ''' 3, 4 and 6 select triangular, square and hexagonal cells. OutPut draws any other value as
    ''' hexagons.
    ''' </summary>
    Public type As Integer = 6 '\\Тип Ґратки
    Public NotReactionOnActions As Boolean '(Не реагувати на дію)

    ''' <summary>
    ''' Toggles the cell under the cursor, moves Population by one, marks the cell for redraw in
    ''' edit3 and all cells for evaluation in edit1, then draws only the flagged cells.
    ''' </summary>
    Private Sub PanelDraw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PanelDraw.Click
        ' While the timer runs CanEdit is False, so the field cannot change between steps.
        If CanEdit = False Then Exit Sub
        Dim cp As Point = ClickPoint()
        Select Case type
            Case 3 'Трикутний
                ' A triangle is hit when the click lies within its inner radius h/3 of the centre
                ' that OutPut uses, about 8.66 pixels with d = 30. Neighbouring centres are 2h/3
                ' apart, so at most one cell flips.
                For i As Integer = 1 To m
                    For j As Integer = 1 To n
                        Dim dxdy As Point
                        ' Triangles with an even i + j have their base at the top and their centre
                        ' a third of the height down. Odd ones point up, and their centre is two
                        ' thirds down.
                        If (i + j) Mod 2 = 0 Then
                            x = CInt(d * i / 2)
                            y = CInt(d * ((j - 2 / 3) * Kor34))
                            dxdy = New Point(x, y)
                        Else
                            x = CInt(d * i / 2)
                            y = CInt(d * ((j - 1 / 3) * Kor34))
                            dxdy = New Point(x, y)
                        End If
                        If dist(dxdy, cp) < d * Kor34 / 3 Then
                            a(i, j) = Not a(i, j)
                            edit3(i, j) = True
                            If a(i, j) = True Then
                                Population += 1
                            Else
                                Population -= 1
                            End If
                        End If
                    Next
                Next

            Case 4 'Квадратний 
                ' Integer division maps pixels to 1-based cells: with d = 30, a click at (65, 10)
                ' gives cell (3, 1). Clicks past the right or bottom edge of the grid are ignored.
                Dim xx As Integer = cp.X \ d + 1
                Dim yy As Integer = cp.Y \ d + 1

                If xx <= m And yy <= n Then
                    a(xx, yy) = Not a(xx, yy)
                    edit3(xx, yy) = True
                    If a(xx, yy) = True Then
                        Population += 1
                    Else
                        Population -= 1
                    End If
                End If

            Case 6 'Шестикутний
                ' Centres match OutPut: cx = 1.5*d*i and cy = Kor3*d*j, with odd columns raised by
                ' half a hexagon height. Adjacent centres are Kor3*d apart, twice the inner radius
                ' d*Kor34, so at most one cell flips.
                For i As Integer = 1 To m
                    For j As Integer = 1 To n
                        x = CInt(1.5 * d * i)
                        y = CInt(Kor3 * d * j)
                        If i Mod 2 = 1 Then y = CInt(y - d * Kor34)
                        Dim dxdy As Point = New Point(x, y)
                        If dist(dxdy, cp) < d * Kor34 Then
                            a(i, j) = Not a(i, j)
                            edit3(i, j) = True
                            If a(i, j) = True Then
                                Population += 1
                            Else
                                Population -= 1
                            End If
                        End If
                    Next
                Next
        End Select

        ' All cells are flagged because the flip changes the neighbour counts around it, and in
        ' Generation an unflagged cell keeps its old value in b.
        For i As Integer = 1 To m
            For j As Integer = 1 To n
                edit1(i, j) = True
            Next
        Next

        FormMenu.LabPopulation.Text = "Популяція: " & Population
        ' The concentration is cut down to a whole percent: 7 live cells out of 30 give 23%.
        FormMenu.LabConc.Text = "Концентрація: " & Int(100 * Population / (m * n)) & "%"
        ' Only the cells flagged in edit3 are redrawn, not the whole field.
        NeedInFullDrawing = False
        OutPut()
    End Sub

    Private Sub Form1_ClientSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ClientSizeChanged
        FitScroll()
        ' The scroll container is sized from the form's outer size minus fixed margins.
        PanelContainer.Size = New Point(Width - 40, Height - 65)
    End Sub

    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        AboutBox1.Close()
        Form2.Close()
    End Sub
    Private Sub Form1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' F1 opens the manual, F9 starts or stops the timed run, and F10 does a single step and
        ' redraws.
        Select Case e.KeyCode
            Case Keys.F1
                ShowManual()
            Case Keys.F9
                If NowModeling Then StopModelling() Else StartModelling()
            Case Keys.F10
                Generation()
                OutPut()
                If Population = 0 Then
                    MsgBox("Колонія самознищилася")
                End If
        End Select
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Maximized
        ' A fixed 2000 by 2000 bitmap backs the drawing, and g must exist before FitScroll or any
        ' drawing. Anything drawn outside the bitmap is lost.
        Bmp_Field = New Bitmap(2000, 2000)
        g = Graphics.FromImage(Bmp_Field)
        PanelDraw.Image = Bmp_Field
        FitScroll()
        ClearMatrix()
        ' BackgroundColor must be set before ClearBrush is built from it.
        BackgroundColor = BackColor
        ClearBrush = New SolidBrush(BackgroundColor)
        OpenFileDialog1.InitialDirectory = FileIO.FileSystem.CurrentDirectory

        FormMenu.Show()
        Examples.Show()
        ' Both tool windows sit along the right edge of the screen, with the examples window below
        ' the menu.
        FormMenu.Location = New Point(My.Computer.Screen.Bounds.Right - FormMenu.Width - 20, 20)
        Examples.Location = New Point(My.Computer.Screen.Bounds.Right - Examples.Width - 20, FormMenu.Height + 20)

        FormMenu.ComboBox1.SelectedItem = "Квадратні"
        ' The menu toggle handler returns early until this flag is set, which happens after the
        ' combo box selection.
        FormLoaded = True
        Randomize()
    End Sub

    Public Function ClickPoint() As Point
        ' Converts the screen cursor to PanelDraw's own coordinates.
        Return PanelDraw.PointToClient(Cursor.Position)
    End Function

    ''' <summary>
    ''' Euclidean distance in pixels, used to test a click against a cell centre.
    ''' </summary>
    Public Function dist(ByVal a As Point, ByVal b As Point) As Double
        Return ((a.X - b.X) ^ 2 + (a.Y - b.Y) ^ 2) ^ 0.5
    End Function

    '' працюють в шестикутнику

    Public Sub ClearField()
        g.Clear(BackgroundColor)
    End Sub

    ''' <summary>
    ''' Moves every vertex one pixel towards (x, y) on each axis. Math.Sign leaves a vertex in place
    ''' on an axis where it is already level with the centre. The array of Point structures is
    ''' changed in place, so OutPut clones the outline first and ignores the return value.
    ''' </summary>
    Public Function center(ByVal ps As Point(), ByVal x As Integer, ByVal y As Integer)
        For i As Integer = 0 To ps.Length - 1
            ps(i).X = ps(i).X + Math.Sign(x - ps(i).X)
            ps(i).Y = ps(i).Y + Math.Sign(y - ps(i).Y)
        Next
        Return ps
    End Function

    '' Малювання
    Public Sub Generation()
        ' Computes one step into b, moves it into a and updates the counters and the labels. Only
        ' the flags inside the grid are reset here, and edit2 is rebuilt from the cells that flip
        ' in this step.
        For i As Integer = 1 To m
            For j As Integer = 1 To n
                edit2(i, j) = False
                edit3(i, j) = False
            Next
        Next

        Select Case type
            Case 3 ' Трикутні клітини
                ' A triangle has twelve counted neighbours: the eight cells of the surrounding 3
                ' by 3 block, the cells two columns left and right (u, v) in the same row, and
                ' those two columns in row g on the triangle's base side.
                For ij As Integer = 1 To m
                    For jj As Integer = 1 To n ' ij, jj = i, j - поточна клітина циклу
                        If edit1(ij, jj) = True Then
                            Dim i As Integer = ij - 1
                            Dim j As Integer = ij + 1
                            Dim u As Integer = ij - 2
                            Dim v As Integer = ij + 2
                            Dim l As Integer = jj - 1
                            ' Inside this block the locals m and g hide the width field and the
                            ' Graphics object, so the width is reached as Me.m.
                            Dim m As Integer = jj + 1
                            Dim g As Integer
                            ' Example: cell (3, 5) has an even sum, so its base is at the top and
                            ' g = 4, the row above.
                            If (ij + jj) Mod 2 = 0 Then g = jj - 1 Else g = jj + 1

                            If Tor = True Then
                                ' With wrap, u = -1 becomes m - 1 and v = m + 2 becomes 2, so a
                                ' pattern crossing an edge comes back on the other side.
                                If i = 0 Then i = (Me.m)
                                If j = Me.m + 1 Then j = 1
                                If u < 1 Then u = u + (Me.m)
                                If v > Me.m Then v = v - (Me.m)


                                If l = 0 Then l = n
                                If m = n + 1 Then m = 1
                                ' Here g is at most n + 1, and Mod n turns n + 1 into 1.
                                If g > n Then g = g Mod n
                                If g < 1 Then g = g + n
                            Else
                                ' Without wrap, u = -1 for the first column is clamped to the
                                ' unused index-0 border, and v = m + 2 for the last to the m + 1
                                ' border, which stays in the arrays when m is 199.
                                If u < 0 Then u = 0
                                If v > Me.m + 1 Then v = Me.m + 1
                            End If


                            sum = 0
                            If a(ij, l) = True Then sum = sum + 1
                            If a(ij, m) = True Then sum = sum + 1
                            If a(u, jj) = True Then sum = sum + 1

                            If a(j, l) = True Then sum = sum + 1
                            If a(j, jj) = True Then sum = sum + 1
                            If a(j, m) = True Then sum = sum + 1

                            If a(i, l) = True Then sum = sum + 1
                            If a(i, jj) = True Then sum = sum + 1
                            If a(i, m) = True Then sum = sum + 1

                            If a(v, jj) = True Then sum = sum + 1

                            If a(u, g) = True Then sum = sum + 1
                            If a(v, g) = True Then sum = sum + 1

                            ' b starts as a copy of the cell, so it changes only when a rule range
                            ' is missed or met, and Population moves by one per death or birth.
                            ' Example: with aliveMin 2 and aliveMax 3, a live cell with sum 4 dies
                            ' and Population drops by 1.
                            b(ij, jj) = a(ij, jj)
                            If a(ij, jj) = True Then
                                If sum < aliveMin Or sum > aliveMax Then b(ij, jj) = False
                                If b(ij, jj) = False Then
                                    Population -= 1
                                End If
                            Else
                                If sum <= appearMax And sum >= appearMin Then
                                    b(ij, jj) = True
                                End If
                                If b(ij, jj) = True Then
                                    Population += 1
                                End If
                            End If

                            ' A flipped cell is marked for redraw in edit3, and it and all twelve
                            ' neighbours go into edit2 because their counts change for the next
                            ' step.
                            If b(ij, jj) = (Not a(ij, jj)) Then
                                edit2(ij, jj) = True
                                edit3(ij, jj) = True

                                edit2(ij, l) = True
                                edit2(ij, m) = True

                                edit2(u, jj) = True

                                edit2(j, l) = True
                                edit2(j, jj) = True
                                edit2(j, m) = True

                                edit2(i, l) = True
                                edit2(i, jj) = True
                                edit2(i, m) = True

                                edit2(v, jj) = True

                                edit2(u, g) = True
                                edit2(v, g) = True
                            End If

                        End If
                    Next
                Next
            Case 4 ' Квадратні клітини
                For ij As Integer = 1 To m
                    For jj As Integer = 1 To n
                        ' The test compares a flag with itself and holds for any value, so each
                        ' square cell is evaluated in every step.
                        If edit1(ij, jj) = edit1(ij, jj) Then
                            sum = 0

                            Dim i As Integer = ij - 1
                            Dim j As Integer = ij + 1
                            Dim l As Integer = jj - 1
                            Dim m As Integer = jj + 1


                            ' With wrap, only the first and last row or column is sent to the
                            ' other side. Without it, i, j, l and m may point at the border at
                            ' index 0, m + 1 or n + 1.
                            If Tor = True Then
                                If ij = 1 Then i = (Me.m) Else If ij = Me.m Then j = 1

                                If jj = 1 Then l = n Else If jj = n Then m = 1
                            End If


                            ' Counts the eight cells around the square.
                            If a(i, l) = True Then sum = sum + 1
                            If a(i, jj) = True Then sum = sum + 1
                            If a(i, m) = True Then sum = sum + 1

                            If a(ij, m) = True Then sum = sum + 1
                            If a(ij, l) = True Then sum = sum + 1

                            If a(j, m) = True Then sum = sum + 1
                            If a(j, jj) = True Then sum = sum + 1
                            If a(j, l) = True Then sum = sum + 1


                            b(ij, jj) = a(ij, jj)
                            If a(ij, jj) = True Then
                                If sum < aliveMin Or sum > aliveMax Then b(ij, jj) = False
                                If b(ij, jj) = False Then
                                    Population -= 1
                                End If
                            Else
                                If sum <= appearMax And sum >= appearMin Then b(ij, jj) = True
                                If b(ij, jj) = True Then
                                    Population += 1
                                End If
                            End If

                            ' A flip marks the cell for redraw and puts it and its eight
                            ' neighbours into edit2.
                            If b(ij, jj) = (Not a(ij, jj)) Then
                                edit2(ij, jj) = True
                                edit3(ij, jj) = True

                                edit2(ij, jj) = True

                                edit2(i, l) = True
                                edit2(i, jj) = True
                                edit2(i, m) = True

                                edit2(ij, m) = True
                                edit2(ij, l) = True

                                edit2(j, m) = True
                                edit2(j, jj) = True
                                edit2(j, l) = True

                            End If
                        End If
                    Next
                Next
            Case 6 ' Шестикутні клітини
                For ii As Integer = 1 To m
                    For jj As Integer = 1 To n
                        ' Without farnb only the cells flagged in edit1 are evaluated. With farnb
                        ' every cell is evaluated, because edit2 marks only the six adjacent cells
                        ' and a change two cells away would go unseen.
                        If edit1(ii, jj) Or farnb Then
                            Dim i As Integer = ii - 1
                            Dim j As Integer = ii + 1
                            Dim l As Integer = jj - 1
                            Dim m As Integer = jj + 1
                            ' uk is the row of the two diagonal neighbours in columns i and j. It
                            ' is jj - 1 for odd columns, which are drawn raised, and jj + 1 for
                            ' even ones, so cell (3, 5) gives uk = 4.
                            Dim uk As Integer = jj + 1 - 2 * (ii Mod 2)

                            If Tor = True Then
                                If i = 0 Then i = (Me.m)
                                If j = Me.m + 1 Then j = 1
                                If l = 0 Then l = (Me.n)
                                If m = Me.n + 1 Then m = 1
                                If uk = 0 Then uk = (Me.n)
                                If uk = Me.n + 1 Then uk = 1



                            End If
                            sum = 0

                            If a(ii, l) = True Then sum = sum + 1
                            If a(ii, m) = True Then sum = sum + 1

                            If a(i, jj) = True Then sum = sum + 1
                            If a(j, jj) = True Then sum = sum + 1

                            If a(i, uk) = True Then sum = sum + 1
                            If a(j, uk) = True Then sum = sum + 1

                            ' Each live cell of the second ring adds 0.3: the same row two columns
                            ' away (fi, fj), and rows fu and fuk in the adjacent columns. These
                            ' far indices wrap whether or not Tor is set.
                            If farnb Then
                                Dim fi As Integer = i - 1
                                If fi < 1 Then fi = fi + Me.m

                                Dim fj As Integer = j + 1
                                If fj > Me.m Then fj = fj - Me.m

                                ' Mod is evaluated before the subtraction, so cell (3, 5) gives fu
                                ' = 3 and fuk = 6.
                                Dim fu As Integer = jj - 1 - ii Mod 2
                                If fu < 1 Then fu = fu + n
                                Dim fuk As Integer = fu + 3
                                If fuk > n Then fuk = fuk - n

                                If a(fi, jj) = True Then sum = sum + 0.3
                                If a(fj, jj) = True Then sum = sum + 0.3

                                If a(i, fu) = True Then sum = sum + 0.3
                                If a(j, fu) = True Then sum = sum + 0.3

                                If a(i, fuk) = True Then sum = sum + 0.3
                                If a(j, fuk) = True Then sum = sum + 0.3

                            End If


                            b(ii, jj) = a(ii, jj)
                            If a(ii, jj) = True Then
                                If sum < aliveMin Or sum > aliveMax Then b(ii, jj) = False
                                If b(ii, jj) = False Then
                                    Population -= 1
                                End If
                            Else
                                If sum <= appearMax And sum >= appearMin Then b(ii, jj) = True
                                If b(ii, jj) = True Then
                                    Population += 1
                                End If
                            End If

                            ' A flip marks the cell for redraw and puts it and its six adjacent
                            ' cells into edit2.
                            If b(ii, jj) = (Not a(ii, jj)) Then
                                edit2(ii, jj) = True
                                edit3(ii, jj) = True

                                edit2(ii, jj) = True

                                edit2(ii, l) = True
                                edit2(ii, m) = True

                                edit2(i, jj) = True
                                edit2(j, jj) = True


                                edit2(i, uk) = True
                                edit2(j, uk) = True
                            End If
                        End If

                    Next
                Next


        End Select
        moves += 1
        FormMenu.Label7.Text = "Ходи:" & moves
        FormMenu.LabPopulation.Text = "Популяція: " & Population
        FormMenu.LabConc.Text = "Концентрація: " & Int(100 * Population / (m * n)) & "%"

        ' Both arrays are replaced by copies: a now holds the new state, and b keeps the same
        ' values for cells skipped in the next step.
        edit1 = edit2.Clone
        a = b.Clone
        ' The state after the step where periodcounter is 0 is stored, and each later state is
        ' compared with it. A match k steps later reports k, and the search gives up once the
        ' counter passes 2000.
        If SearchForPeriod = True Then

            If periodcounter = 0 Then
                For i As Integer = 1 To m
                    For j As Integer = 1 To n
                        period(i, j) = a(i, j)
                    Next
                Next
            Else


                ' This local b hides the next-state array and records whether every cell matches
                ' the snapshot.
                Dim b As Boolean = True
                For i As Integer = 1 To m
                    For j As Integer = 1 To n
                        If period(i, j) <> a(i, j) Then
                            b = False
                        End If
                    Next
                Next
                If b = True Then
                    SearchForPeriod = False
                    FormMenu.Button8.Text = "Пошук періоду"
                    MsgBox("Період дорівнює " & periodcounter)
                End If
                If periodcounter > 2000 Then
                    SearchForPeriod = False
                    FormMenu.Button8.Text = "Пошук періоду"
                    MsgBox("Период не знайдено")
                    ' Setting b here keeps the line below from writing the counter into the button
                    ' text.
                    b = True
                End If
                If b = False Then FormMenu.Button8.Text = "Зупинити пошук періоду(" & periodcounter & ")"

            End If
        End If

        ' The counter advances on every step, even when no search is running.
        periodcounter += 1

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Generation()
        OutPut()

        If Population = 0 Then
            ' sender is Timer1. StopModelling also stops it and enables editing again.
            sender.stop()
            StopModelling()
            OutPut()

            MsgBox("Колонія самознищилася")
        End If
    End Sub

    'Очищаємо матрицю
    Public Sub ClearMatrix()
        ' Clears a over the full 0..200 range, including the border and any cells beyond a smaller
        ' grid.
        For i As Integer = 0 To 200
            For j As Integer = 0 To 200
                a(i, j) = False
            Next j
        Next i

    End Sub

    Private Sub Form1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' Any repaint of the form triggers a full redraw of the bitmap.
        NeedInFullDrawing = True
        OutPut()
    End Sub

    Private Sub СохранитьToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles СохранитьToolStripMenuItem.Click
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim s As String = ""
            If My.Computer.FileSystem.GetFileInfo(SaveFileDialog1.FileName).Extension = ".lif" Then
                ' The .lif text holds type, m, n and the four rule bounds, then one 0 or 1 per
                ' cell, all separated by '|'. Columns are outer and rows inner, the order
                ' LoadFromFile reads back, so a 2 by 2 field gives 11 fields.
                s = type & "|" & m & "|" & n
                s += "|" & aliveMin & "|" & aliveMax & "|" & appearMin & "|" & appearMax
                For i As Integer = 1 To m
                    For j As Integer = 1 To n
                        Dim st As String
                        If a(i, j) = True Then st = "1" Else st = "0"
                        s += "|" & st
                    Next
                Next
            ElseIf My.Computer.FileSystem.GetFileInfo(SaveFileDialog1.FileName).Extension = ".rle" Then
                ' Run Length Encoding output is written only for the square grid.
                If Not type = 4 Then
                    MsgBox("Запис в форматі Run Length Encoding можливий лише для квадратної ґратки!")
                    Return
                End If
                s = "# Created by LifeGame, " & Today & vbCrLf
                ' Each rule's bounds are written as digits run together, so bounds 2, 3, 3, 3 give
                ' 's23/b33', which Decoding reads back from the first and last digit.
                s += "x = " & m & ", y = " & n & ", rule = s" & aliveMin & aliveMax & "/b" & appearMin & appearMax & vbCrLf

                ' Each row gets one 'o' or 'b' per cell with no run counts. Rows are separated by
                ' '$', and the last one ends with '!'.
                For j As Integer = 1 To n
                    For i As Integer = 1 To m
                        If (a(i, j) = True) Then s += "o" Else s += "b"
                    Next
                    If j = n Then s += "!" Else s += "$"
                Next
            End If
            My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, s, False)
        End If

    End Sub
    ''' <summary>
    ''' Loads a pattern file in either of the two formats, replacing the grid, rule and cells. Any
    ''' exception while parsing ends in the single message in the Catch.
    ''' </summary>
    Public Sub LoadFromFile(ByVal file As String)
        Try
            Dim Str As String = My.Computer.FileSystem.ReadAllText(file)
            ' A text without '!' is parsed as the '|' format. Anything else goes to Decoding as
            ' Run Length Encoding.
            If Str.LastIndexOf("!") = -1 Then

                Dim Data As FileIO.TextFieldParser = My.Computer.FileSystem.OpenTextFieldParser(file)
                Data.SetDelimiters("|")
                nowReding = True
                ' ReadFields reads only the first line, so the whole .lif record must be on one
                ' line, as the saver writes it.
                Dim s As String() = Data.ReadFields
                Data.Close()

                type = s(0)
                Select Case type
                    Case 3
                        FormMenu.ComboBox1.SelectedItem = "Трикутні"
                        d = d0
                    Case 6
                        FormMenu.ComboBox1.SelectedItem = "Шестикутні"
                        ' Hexagons are drawn at half the cell size.
                        d = CInt(0.5 * d0)
                    Case 4
                        FormMenu.ComboBox1.SelectedItem = "Квадратні"
                        d = d0
                End Select
                m = s(1)
                n = s(2)
                ' The rule bounds go into the menu's numeric controls, not straight into the
                ' fields.
                FormMenu.NumericUpDown6.Value = CInt(s(3))
                FormMenu.NumericUpDown7.Value = CInt(s(4))
                FormMenu.NumericUpDown8.Value = CInt(s(5))
                FormMenu.NumericUpDown9.Value = CInt(s(6))

                ' Stopping first also flags every cell in edit1, so the loaded state is evaluated
                ' in full on the next step.
                StopModelling()
                g.Clear(BackgroundColor)
                ClearMatrix()

                ' Cell fields start at index 7, after the seven header fields, in the same
                ' column-major order they were saved in.
                Dim i As Integer = 6
                For j As Integer = 1 To m
                    For k As Integer = 1 To n
                        i = i + 1
                        Dim v As Integer = s(i)
                        ' Any value other than 1 makes the cell dead.
                        a(j, k) = (v = 1)
                    Next
                Next
                FormMenu.NumericUpDown3.Value = m
                FormMenu.NumericUpDown4.Value = n

                For j As Integer = 1 To m
                    For k As Integer = 1 To n
                        edit3(j, k) = True
                    Next
                Next
                CountPopulation()
                NeedInFullDrawing = True
                ' FitScroll must run before OutPut so that d2 and d4 match the new d.
                FitScroll()
                OutPut()
                nowReding = False
                moves = 0
                Return
            Else
                Decoding(Str)
            End If
        Catch ex As Exception
            MsgBox("Файл не містить конфігурації в форматі Run Length Encoding або LifeGame")
        End Try

    End Sub


    Private Sub ОткрытьToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ОткрытьToolStripMenuItem.Click
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then LoadFromFile(OpenFileDialog1.FileName)
    End Sub

    ''' <summary>
    ''' Parses Run Length Encoding text: it drops comment lines, reads the size and rule from the
    ''' first remaining line, fills a from the body, and switches to the square grid.
    ''' </summary>
    Public Sub Decoding(ByVal text As String)
        nowReding = True
        StopModelling()
        Dim i As Integer
        ' Line ends of CR LF or LF alone become a single CR, the one the code below looks for.
        text = text.Replace(vbCrLf, vbCr).Replace(vbLf, vbCr)

        Dim ind As Integer
        Do
            ' Comment lines are removed from the last '#' backwards. Characters are deleted up to
            ' the CR that ends the line, and then that CR is removed as well.
            ind = text.LastIndexOf("#")
            If ind > -1 Then
                Do
                    text = text.Remove(ind, 1)
                Loop While Not text(ind) = vbCr
                text = text.Remove(ind, 1)
            End If
        Loop While Not ind = -1

        ' Everything from the last '!' on is cut off, so the body ends there.
        i = text.LastIndexOf("!")
        text = text.Remove(i, text.Length - i)

        ' The header is the text before the first CR. The pattern body is what follows it.
        i = -1
        Do
            i = i + 1
        Loop While Not text(i) = vbCr
        Dim s As String = text.Remove(i, text.Length - i)
        text = text.Remove(0, i + 1)

        ' Only digits and the letters x, y, s and b in either case are kept from the header, so 'x
        ' = 3, y = 3, rule = B3/S23' becomes 'x3y3B3S23'. The added space flushes the last number
        ' in the loop below.
        Dim note As String = ""
        For j As Integer = 0 To s.Length - 1
            If "0123456789".LastIndexOf(s(j)) > -1 Or "xysbXYSB".LastIndexOf(s(j)) > -1 Then
                note += s(j)
            End If
        Next
        note += " "
        ' These defaults, survival 2..3 and birth 3, apply when the header names no rule.
        aliveMin = 2
        aliveMax = 3
        appearMin = 3
        appearMax = 3

        Dim digits As String = ""
        Dim operand As String = ""
        ' A letter opens a field, and the digits after it collect until the next non-digit. For
        ' 'x3y3B3S23 ' this gives m = 3, n = 3, birth 3..3 and survival 2..3, using only the first
        ' and last digit of each rule number.
        For j As Integer = 0 To note.Length - 1
            If "0123456789".LastIndexOf(note(j)) > -1 Then
                digits += note(j)
            ElseIf digits = "" Then
                operand = note(j)
            Else
                Select Case operand
                    Case "x", "X"
                        m = CInt(digits)
                        ' Capped at 199 so that index m + 1 still fits the 0..200 arrays.
                        If m > 199 Then m = 199
                    Case "y", "Y"
                        n = CInt(digits)
                        If n > 199 Then n = 199
                    Case "s", "S"
                        aliveMin = CInt(digits.First.ToString)
                        aliveMax = CInt(digits.Last.ToString)
                    Case "b", "B"
                        appearMin = CInt(digits.First.ToString)
                        appearMax = CInt(digits.Last.ToString)
                End Select
                operand = note(j)
                digits = ""
            End If
        Next

        type = 4
        FormMenu.ComboBox1.SelectedItem = "Квадратні"
        d = d0
        FormMenu.NumericUpDown3.Value = m
        FormMenu.NumericUpDown4.Value = n
        FormMenu.NumericUpDown6.Value = aliveMin
        FormMenu.NumericUpDown7.Value = aliveMax
        FormMenu.NumericUpDown8.Value = appearMin
        FormMenu.NumericUpDown9.Value = appearMax

        ClearMatrix()

        digits = ""
        ' len is the pending run count, 1 when no digits come before a tag. x is the last filled
        ' column, so writing starts at column 1, and y is the current row.
        Dim len As Integer = 1
        Dim st As Integer = 1
        x = 0
        y = 1

        For j As Integer = 0 To text.Length - 1
            If "0123456789".LastIndexOf(text(j)) > -1 Then
                digits += text(j)
            Else
                If Not digits = "" Then
                    len = CInt(digits)
                    digits = ""
                End If
            End If
            ' 'b' skips len dead cells.
            If text(j) = "b" Then
                x = x + len
                len = 1
            End If
            ' 'o' fills len cells to the right and drops cells beyond m or n. Example: '3o'
            ' starting from x = 0 sets columns 1 to 3.
            If text(j) = "o" Then
                For st = 1 To len
                    x = x + 1
                    If x <= m And y <= n Then a(x, y) = True
                Next
                len = 1
            End If
            ' '$' moves down len rows and back to column 0. The next 'o' then fills column 1.
            If text(j) = "$" Then
                y = y + len
                x = 0
                len = 1

            End If
        Next

        For i = 1 To m
            For j As Integer = 1 To n
                edit3(i, j) = True
            Next
        Next
        g.Clear(BackgroundColor)
        NeedInFullDrawing = True
        FitScroll()
        OutPut()
        ' Population is recounted here because the decoder sets cells directly.
        CountPopulation()
        nowReding = False
        moves = 0
    End Sub

    Private Sub ЗавантажитиЗClipBoardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ЗавантажитиЗClipBoardToolStripMenuItem.Click
        Try
            ' A missing or malformed clipboard text raises an exception inside Decoding, which
            ' ends in the message below.
            Decoding(My.Computer.Clipboard.GetText)

        Catch ex As Exception
            MsgBox("В буфері обміну немає файлу конфігурації!")
        End Try

    End Sub

    ''' <summary>
    ''' Recounts the live cells from scratch, replacing the incrementally kept Population, and
    ''' refreshes the labels.
    ''' </summary>
    Public Sub CountPopulation()
        Population = 0
        For i As Integer = 1 To m
            For j As Integer = 1 To n
                If a(i, j) Then Population += 1
            Next
        Next
        FormMenu.LabPopulation.Text = "Популяція: " & Population
        FormMenu.LabConc.Text = "Концентрація: " & Int(100 * Population / (m * n)) & "%"
    End Sub

    ''' <summary>
    ''' The same recount, without touching the labels.
    ''' </summary>
    Public Function GetPopulation() As Integer
        Population = 0
        For i As Integer = 1 To m
            For j As Integer = 1 To n
                If a(i, j) Then Population += 1
            Next
        Next
        Return Population
    End Function

#Region "Вигляд"

    ''' <summary>
    ''' Sizes PanelDraw to the drawn grid plus a 5 pixel margin, and refreshes d2 and d4 from d.
    ''' Example: a square grid with d = 30 and m = n = 10 is 300 by 300, so the panel is 305 by 305.
    ''' </summary>
    Public Sub FitScroll()
        d2 = CInt(d / 2)
        d4 = CInt(d / 4)
        Dim p1 As Integer, p2 As Integer
        Select Case type
            Case 3
                ' Triangles span n rows of height Kor34*d, and half a side per column plus one
                ' more half.
                p1 = Kor34 * d * n
                p2 = (m + 1) * d \ 2
            Case 4
                p1 = d * n
                p2 = d * m
            Case 6
                ' Hexagons reach down to the lowest centre Kor3*d*n plus half a height, and right
                ' to the rightmost centre 1.5*d*m plus d.
                p1 = Kor3 * d * (0.5 + n)
                p2 = (1.5 * m + 0.5) * d
        End Select

        PanelDraw.Size = New Point(p2 + 5, p1 + 5)
    End Sub

    ''' <summary>
    ''' Draws the state a with g: the whole field with its grid when NeedInFullDrawing, else only
    ''' the cells flagged in edit3. Cells lie where PanelDraw_Click looks for them.
    ''' </summary>
    Public Sub OutPut()
        If NeedInFullDrawing Then ClearField()
        Dim h As Integer = CInt(Kor34 * d)  ' Висота трикутника, половина висоти шестикутника
        For i As Integer = 1 To m
            For j As Integer = 1 To n
                ' Without a full redraw, only the cells flagged in edit3 are drawn, which are
                ' those changed by Generation, the click handler or a load.
                If NeedInFullDrawing Or edit3(i, j) Then
                    Dim ps As Point()
                    Dim cx As Integer, cy As Integer
                    Select Case type
                        Case 3
                            ' cx advances by half a side per column. Triangles with an even i + j
                            ' point down with their centre a third of the height below the top,
                            ' and odd ones point up with it two thirds down.
                            cx = CInt(d * i / 2)
                            Dim top As Integer = CInt(Kor34 * d * (j - 1))
                            If (i + j) Mod 2 = 0 Then
                                ps = {New Point(cx - d2, top), New Point(cx + d2, top), New Point(cx, top + h)}
                                cy = top + h \ 3
                            Else
                                ps = {New Point(cx, top), New Point(cx + d2, top + h), New Point(cx - d2, top + h)}
                                cy = top + 2 * h \ 3
                            End If
                        Case 4
                            ps = {New Point((i - 1) * d, (j - 1) * d), New Point(i * d, (j - 1) * d), New Point(i * d, j * d), New Point((i - 1) * d, j * d)}
                            cx = (i - 1) * d + d2
                            cy = (j - 1) * d + d2
                        Case Else
                            cx = CInt(1.5 * d * i)
                            cy = CInt(Kor3 * d * j)
                            ' Odd columns are raised by h, half a hexagon height, which is why
                            ' Generation takes their diagonal neighbours from row jj - 1.
                            If i Mod 2 = 1 Then cy = cy - h
                            ps = {New Point(cx - d, cy), New Point(cx - d2, cy - h), New Point(cx + d2, cy - h), New Point(cx + d, cy), New Point(cx + d2, cy + h), New Point(cx - d2, cy + h)}
                    End Select
                    ' The fill uses a copy pulled one pixel inward, and the outline is then drawn
                    ' over it in the grid colour.
                    Dim inner As Point() = ps.Clone
                    center(inner, cx, cy)
                    If a(i, j) Then g.FillPolygon(FillBrush, inner) Else g.FillPolygon(ClearBrush, inner)
                    g.DrawPolygon(DrawPen, ps)
                End If
            Next
        Next
        NeedInFullDrawing = False
        ' Invalidate makes PanelDraw show the updated bitmap.
        PanelDraw.Invalidate()
    End Sub

#End Region

#Region "Розпочати; Закінчити"

    ''' <summary>
    ''' Locks the size and rule controls and editing, flags every cell so the first step evaluates
    ''' the whole field, then starts the timer whose ticks call Generation.
    ''' </summary>
    Public Sub StartModelling()
        FormMenu.NumericUpDown1.Enabled = False
        FormMenu.NumericUpDown3.Enabled = False
        FormMenu.NumericUpDown4.Enabled = False
        FormMenu.GroupBox4.Enabled = False
        FormMenu.GroupBox6.Enabled = False

        StopPressed = False
        NowModeling = True
        CanEdit = False
        FormMenu.Button7.Enabled = CanEdit

        For i As Integer = 1 To m
            For j As Integer = 1 To n
                edit1(i, j) = True
            Next
        Next

        Visualsation = True
        Timer1.Start()
        FormMenu.Button3.Text = "Зупинити"
    End Sub
    ''' <summary>
    ''' Stops the timer, unlocks the controls and editing, flags every cell for evaluation, and
    ''' redraws the cells flagged in edit3.
    ''' </summary>
    Public Sub StopModelling()
        StopPressed = True
        Timer1.Stop()
        FormMenu.NumericUpDown1.Enabled = True
        FormMenu.NumericUpDown3.Enabled = True
        FormMenu.NumericUpDown4.Enabled = True
        FormMenu.GroupBox4.Enabled = True
        FormMenu.GroupBox6.Enabled = True
        NowModeling = False
        CanEdit = True
        FormMenu.Button7.Enabled = CanEdit

        For i As Integer = 1 To m
            For j As Integer = 1 To n
                edit1(i, j) = True
            Next
        Next
        FormMenu.Button3.Text = "Почати"
        OutPut()
    End Sub

#End Region

#Region "Кольори"

    ''' <summary>
    ''' The old brush is disposed before it is replaced. The field is cleared and fully redrawn even
    ''' when the dialog is cancelled.
    ''' </summary>
    Private Sub КолірФонаToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles КолірФонаToolStripMenuItem.Click
        If ColorDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            BackgroundColor = ColorDialog1.Color
            ClearBrush.Dispose()
            ClearBrush = New SolidBrush(BackgroundColor)
        End If
        g.Clear(BackgroundColor)
        PanelDraw.BackColor = BackgroundColor
        NeedInFullDrawing = True
        OutPut()
    End Sub

    Private Sub КолірҐраткиToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles КолірҐраткиToolStripMenuItem.Click
        If ColorDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

            GridColor = ColorDialog1.Color
            NeedInFullDrawing = True
            ' The old pen is disposed before a new one is made in the chosen grid colour.
            DrawPen.Dispose()
            DrawPen = New Pen(GridColor)
            OutPut()
        End If

    End Sub

    Private Sub КолірОрганізмівToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles КолірОрганізмівToolStripMenuItem.Click
        If ColorDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            CellColor = ColorDialog1.Color
            FillBrush.Dispose()
            FillBrush = New SolidBrush(CellColor)
            NeedInFullDrawing = True
            OutPut()
        End If
    End Sub

#End Region

#Region "Довідка"
    ''' <summary>
    ''' Creates the Info folder under the current directory if it is missing, then opens the manual
    ''' in the browser window or reports that the file is absent.
    ''' </summary>
    Public Sub ShowManual()
        If Not (FileIO.FileSystem.DirectoryExists(FileIO.FileSystem.CurrentDirectory + "\Info")) Then
            FileIO.FileSystem.CreateDirectory(FileIO.FileSystem.CurrentDirectory + "\Info")
        End If
        If (FileIO.FileSystem.FileExists((FileIO.FileSystem.CurrentDirectory + "\Info\manual.htm"))) Then
            WebBrowser.Show()
            WebBrowser.WebBrowser1.Navigate(FileIO.FileSystem.CurrentDirectory + "\Info\manual.htm")
            WebBrowser.Text = "Інструкція коритувача"
        Else
            MessageBox.Show("Файл не знайдено!")
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Requests a full redraw, as Form1_Paint does.
    ''' </summary>
    Private Sub PanelDraw_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        NeedInFullDrawing = True
        OutPut()
    End Sub

    ''' <summary>
    ''' Points g at a bitmap the size of PanelDraw, redraws the whole field into it and saves it by
    ''' extension. Only .bmp, .jpg and .png are written.
    ''' </summary>
    Private Sub СохранитькакToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles СохранитькакToolStripMenuItem.Click
        If SaveFileDialog2.ShowDialog = Windows.Forms.DialogResult.OK Then

            Dim bmp As Bitmap = New Bitmap(PanelDraw.Width, PanelDraw.Height)
            g.Dispose()
            g = Graphics.FromImage(bmp)
            g.Clear(BackgroundColor)
            NeedInFullDrawing = True
            OutPut()

            Dim Extension As String = Microsoft.VisualBasic.FileIO.FileSystem.GetFileInfo(SaveFileDialog2.FileName).Extension

            If Extension = ".bmp" Then
                bmp.Save(SaveFileDialog2.FileName, Imaging.ImageFormat.Bmp)
            ElseIf Extension = ".jpg" Then
                bmp.Save(SaveFileDialog2.FileName, Imaging.ImageFormat.Jpeg)
            ElseIf Extension = ".png" Then
                bmp.Save(SaveFileDialog2.FileName, Imaging.ImageFormat.Png)
            End If
            g.Dispose()
            bmp.Dispose()

        End If
        ' FitScroll below resizes the panel to the grid again.
        PanelDraw.Size = New Point(2000, 2000)
        ' Afterwards g draws on Bmp_Field again, which PanelDraw shows.
        g.Dispose()
        g = Graphics.FromImage(Bmp_Field)
        FitScroll()
    End Sub
#Region "Вікна"

    Private Sub ПрикладиToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ПрикладиToolStripMenuItem.Click
        ' sender is the menu item, and its Checked state follows whether the examples window is
        ' open.
        If Not sender.checked Then
            Examples.Show()
            Examples.Location = New Point(My.Computer.Screen.Bounds.Right - Examples.Width - 20, FormMenu.Height + 20)
            sender.checked = True
        Else
            Examples.Close()
            sender.checked = False
        End If
    End Sub

    Private Sub СодержаниеToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles СодержаниеToolStripMenuItem.Click
        ShowManual()
    End Sub

    Private Sub ИндексToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ИндексToolStripMenuItem.Click
        ' Opens the program description page in the same way as the manual.
        If Not (FileIO.FileSystem.DirectoryExists(
            FileIO.FileSystem.CurrentDirectory + "\Info")) Then
            FileIO.FileSystem.CreateDirectory(
                FileIO.FileSystem.CurrentDirectory + "\Info")
        End If

        If (FileIO.FileSystem.FileExists(
        (FileIO.FileSystem.CurrentDirectory + "\Info\ProgDescr.htm"))) Then
            WebBrowser.Show()
            WebBrowser.WebBrowser1.Navigate(
                FileIO.FileSystem.CurrentDirectory + "\Info\ProgDescr.htm")
            WebBrowser.Text = "Опис програми"
        Else
            MessageBox.Show("Файл не знайдено!")
        End If
    End Sub

    Private Sub ПоискToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ПоискToolStripMenuItem.Click
        ' Opens the page about the game in the same way as the manual.
        If Not (FileIO.FileSystem.DirectoryExists(
           FileIO.FileSystem.CurrentDirectory + "\Info")) Then
            FileIO.FileSystem.CreateDirectory(
                FileIO.FileSystem.CurrentDirectory + "\Info")
        End If

        If (FileIO.FileSystem.FileExists(
        (FileIO.FileSystem.CurrentDirectory + "\Info\LifeGame.htm"))) Then
            WebBrowser.Show()
            WebBrowser.WebBrowser1.Navigate(
                FileIO.FileSystem.CurrentDirectory + "\Info\LifeGame.htm")
            WebBrowser.Text = "Що таке гра ""Життя"""
        Else
            MessageBox.Show("Файл не знайдено!")
        End If
    End Sub

    Private Sub ОпрограммеToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ОпрограммеToolStripMenuItem.Click
        AboutBox1.Show()
    End Sub

    Private Sub ВыходToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ВыходToolStripMenuItem.Click
        ' Exits only after the user confirms.
        If MessageBox.Show("Ви впевнені, що хочете вийти?", "", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
            Application.Exit()
        End If
    End Sub

    Private Sub МенюToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles МенюToolStripMenuItem.Click
        ' Returns until Form1_Load has finished. After that it shows or closes the menu window,
        ' mirrors that in the item's check mark, and sets NotReactionOnActions before showing it.
        If Not FormLoaded Then Return
        If Not sender.checked Then
            NotReactionOnActions = True
            FormMenu.Show()
            FormMenu.Location = New Point(My.Computer.Screen.Bounds.Right - FormMenu.Width - 20, 20)
            sender.checked = True

        Else
            FormMenu.Close()
            sender.checked = False
        End If
    End Sub


#End Region

End Class
