<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs a test on a thread of its own, so that the program's My.Forms default instances are new
''' there: Form1 is shown as the program starts it, with its menu and Examples windows.
''' </summary>
Friend Module Program

    Public Sub Run(ByVal body As Action(Of Form1, FormMenu))
        Dim failure As Exception = Nothing
        Dim worker As New Thread(
            Sub()
                Dim main As Form1 = LifeGame.My.MyProject.Forms.Form1
                Try
                    main.Show()
                    Application.DoEvents()
                    body(main, LifeGame.My.MyProject.Forms.FormMenu)
                Catch ex As Exception
                    failure = ex
                Finally
                    main.Close()
                End Try
            End Sub)
        worker.SetApartmentState(ApartmentState.STA)
        worker.Start()
        worker.Join()
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>Loads a field through the program's .lif reader.</summary>
    Public Sub LoadLif(ByVal main As Form1, ByVal type As Integer, ByVal m As Integer, ByVal n As Integer,
                       ByVal rules As String, ByVal ParamArray live As Point())
        Dim s As String = type & "|" & m & "|" & n & "|" & rules
        For i As Integer = 1 To m
            For j As Integer = 1 To n
                s &= If(Array.IndexOf(live, New Point(i, j)) > -1, "|1", "|0")
            Next
        Next
        Dim file As String = IO.Path.GetTempFileName()
        IO.File.WriteAllText(file, s)
        main.LoadFromFile(file)
        IO.File.Delete(file)
    End Sub

    ''' <summary>The live cells of the field, as (column, row) points.</summary>
    Public Function Live(ByVal main As Form1) As List(Of Point)
        Dim cells As New List(Of Point)
        For i As Integer = 1 To main.m
            For j As Integer = 1 To main.n
                If main.a(i, j) Then cells.Add(New Point(i, j))
            Next
        Next
        Return cells
    End Function
End Module
