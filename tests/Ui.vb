''' <summary>
''' Runs each test body on one STA thread, because My.Forms keeps a default instance per thread,
''' in a working directory of its own so the database starts empty. Timers answer the modal
''' boxes and dialogs that the program opens.
''' </summary>
Friend Module Ui
    Private ReadOnly Work As New System.Collections.Concurrent.BlockingCollection(Of Action)
    Private UiThread As Threading.Thread

    Sub Run(body As Action)
        SyncLock Work
            If UiThread Is Nothing Then
                Dim dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "jungle-tests-" & Guid.NewGuid().ToString("N"))
                IO.Directory.CreateDirectory(dir)
                Environment.CurrentDirectory = dir
                UiThread = New Threading.Thread(Sub()
                                                    For Each job In Work.GetConsumingEnumerable()
                                                        job()
                                                    Next
                                                End Sub)
                UiThread.SetApartmentState(Threading.ApartmentState.STA)
                UiThread.IsBackground = True
                UiThread.Start()
            End If
        End SyncLock
        Dim failure As Runtime.ExceptionServices.ExceptionDispatchInfo = Nothing
        Dim done As New Threading.ManualResetEventSlim()
        Work.Add(Sub()
                     Try
                         body()
                     Catch ex As Exception
                         failure = Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex)
                     Finally
                         done.Set()
                     End Try
                 End Sub)
        ' A box that nothing answers would hold the thread for good.
        If Not done.Wait(TimeSpan.FromMinutes(3)) Then Throw New TimeoutException("The UI thread is held, likely by a modal box.")
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    ''' <summary>Calls act on every tick until it returns True; the timer rests while act runs.</summary>
    Function Later(act As Func(Of Boolean)) As Timer
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               t.Stop()
                               If Not act() Then t.Start()
                           End Sub
        t.Start()
        Return t
    End Function

    ''' <summary>
    ''' Clicks, once it shows, the button with this caption on a window other than MainFrm; the
    ''' returned timer stops once it has.
    ''' </summary>
    Function Answer(caption As String) As Timer
        Return Later(Function()
                  For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                      If f IsNot Frm AndAlso f.Visible Then
                          For Each b In AllControls(f).OfType(Of Button)()
                              If b.Text.Replace("&", "") = caption Then
                                  b.PerformClick()
                                  Return True
                              End If
                          Next
                      End If
                  Next
                  Return False
              End Function)
    End Function

    Function AllControls(c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control)().SelectMany(Function(x) {x}.Concat(AllControls(x)))
    End Function

    ''' <summary>Shows the main window once, then starts a game between two humans.</summary>
    Sub NewHumanGame()
        If Not Frm.Visible Then Frm.Show()
        Initplayers()
        GameStage = "Running"
        SetUpNewGame()
    End Sub

    Function Square(name As String) As PictureBox
        Return Frm.Controls(name)
    End Function

    ''' <summary>Raises an event of a control as Windows Forms does, through its On... method.</summary>
    Sub Raise(c As Control, method As String, args As EventArgs)
        GetType(Control).GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {args})
    End Sub

    ''' <summary>Drops the pawn on square a onto square b through the board's DragDrop event.</summary>
    Sub Drop(a As String, b As String)
        Raise(Square(b), "OnDragDrop", New DragEventArgs(New DataObject(Square(a)), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
    End Sub

    ''' <summary>Seven moves of a new game; the last, the red panther from E04, takes the blue panther on D04.</summary>
    Sub PlayToCapture()
        For Each m In {"pb_G05 pb_G04", "pb_C03 pb_C04", "pb_G04 pb_F04", "pb_C04 pb_D04", "pb_F04 pb_E04", "pb_C07 pb_C06", "pb_E04 pb_D04"}
            Drop(m.Split(" ")(0), m.Split(" ")(1))
        Next
    End Sub

    ''' <summary>Puts pawn i on a square directly, with its Tag and power, for the rule checks.</summary>
    Sub Place(i As Integer, name As String)
        Square(Pawns(i).MyCurrentLocation).Tag = ""
        Pawns(i).MyCurrentLocation = name
        Square(name).Tag = Pawns(i).MyBaseLocation
        Pawns(i).Strength = SetPower(i)
    End Sub

    ''' <summary>The program's default instances of its forms, kept per thread.</summary>
    ReadOnly Property Forms As Global.The_Jungle_Game.My.MyProject.MyForms
        Get
            Return Global.The_Jungle_Game.My.MyProject.Forms
        End Get
    End Property

    ReadOnly Property Frm As MainFrm
        Get
            Return Forms.MainFrm
        End Get
    End Property
End Module
