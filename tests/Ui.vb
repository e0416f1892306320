Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs test steps on one UI thread, where the game's default forms live, and answers the dialogs
''' the game opens: each message box with the next queued answer (Yes, or OK where there is no
''' Yes), the shop-name dialog with ShopName.
''' </summary>
Friend Module Ui
    Public ReadOnly Answers As New Queue(Of DialogResult)
    Public ShopName As String = ""
    ''' <summary>Caption and text of each message box answered, "caption: text".</summary>
    Public ReadOnly Shown As New List(Of String)
    Private ReadOnly work As New Concurrent.BlockingCollection(Of Action)
    Private ReadOnly start As Dictionary(Of FieldInfo, Object) = GetType(Module1).GetFields().ToDictionary(Function(f) f, Function(f) Copy(f.GetValue(Nothing)))

    Sub New()
        Dim t As New Thread(AddressOf Loop1) With {.IsBackground = True}
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
    End Sub

    Private Sub Loop1()
        Application.SetUnhandledExceptionMode(UnhandledExceptionMode.ThrowException)
        Dim answerer As New Windows.Forms.Timer With {.Interval = 30}
        AddHandler answerer.Tick, AddressOf Answer
        answerer.Start()
        For Each stepAction In work.GetConsumingEnumerable()
            stepAction()
        Next
    End Sub

    ''' <summary>Runs a step on the UI thread, lets the forms process their messages, and rethrows what failed.</summary>
    Public Sub Run(stepAction As Action)
        Dim err As Exception = Nothing
        Using done As New ManualResetEventSlim
            work.Add(Sub()
                         Try
                             stepAction()
                             Application.DoEvents()
                         Catch ex As Exception
                             err = ex
                         End Try
                         done.Set()
                     End Sub)
            done.Wait()
        End Using
        If err IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(err).Throw()
    End Sub

    ''' <summary>A new game: every form closed, Module1 back to its starting values, form1 shown.</summary>
    Public Sub NewGame(Optional folder As String = Nothing)
        Run(Sub()
                For Each f In Application.OpenForms.Cast(Of Form).Reverse().ToList()
                    f.Close()
                Next
                For Each kv In start
                    kv.Key.SetValue(Nothing, Copy(kv.Value))
                Next
                Answers.Clear()
                Shown.Clear()
                Environment.CurrentDirectory = If(folder, Directory())
                Game.form1.Show()
            End Sub)
    End Sub

    ''' <summary>Lets the forms process their messages until cond holds, five seconds at most.</summary>
    Public Sub Until(cond As Func(Of Boolean))
        Run(Sub()
                Dim t = Stopwatch.StartNew()
                While Not cond() AndAlso t.ElapsedMilliseconds < 5000
                    Application.DoEvents()
                    Thread.Sleep(20)
                End While
            End Sub)
    End Sub

    ''' <summary>A new empty folder of the test's own, for map.dat and class.dat.</summary>
    Public Function Directory() As String
        Dim d = IO.Path.Combine(IO.Path.GetTempPath(), "fvillage-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(d)
        Return d
    End Function

    ''' <summary>Clicks a control as the mouse does, by raising its Click event.</summary>
    Public Sub Click(c As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>The game's default form instances, its My.Forms.</summary>
    Public Function Game() As WindowsApplication11.My.MyProject.MyForms
        Return WindowsApplication11.My.MyProject.Forms
    End Function

    Private Function Copy(o As Object) As Object
        Return If(TypeOf o Is Array, CType(o, Array).Clone(), o)
    End Function

    Private Sub Answer(sender As Object, e As EventArgs)
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Name = "MessageBoxForm" Then
                ' Mono's message box keeps its text in msgbox_text.
                Dim t = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                Shown.Add(f.Text & ": " & If(t?.GetValue(f), ""))
                Dim wanted = If(Answers.Count > 0, Answers.Dequeue(), DialogResult.Yes)
                Dim buttons = f.Controls.OfType(Of Button)().ToList()
                Dim b = If(buttons.FirstOrDefault(Function(x) x.Text = wanted.ToString()), buttons.First(Function(x) x.Text = "OK"))
                b.PerformClick()
            ElseIf TypeOf f Is frmNamae AndAlso f.Modal Then
                CType(f, frmNamae).TextBox1.Text = ShopName
                CType(f, frmNamae).Button1.PerformClick()
            End If
        Next
    End Sub
End Module
