Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' All tests share the UI thread; once they are done it ends, so no window is still laying
' itself out while the test domain unloads.
<CollectionDefinition("UI")>
Public Class UICollection
    Implements ICollectionFixture(Of UIShutdown)
End Class

Public Class UIShutdown
    Implements IDisposable
    Public Sub Dispose() Implements IDisposable.Dispose
        UI.Quit()
    End Sub
End Class

''' <summary>
''' Runs the program's main window on one UI thread, as the application framework does, and
''' answers its modal windows the way a user would.
''' </summary>
Public Module UI
    Public Const Sample As String = "Name,City,Amount" & vbLf & "Ann,Oslo,10" & vbLf & "Bob,Paris,x" & vbLf & "Cid,oslo,20.5" & vbLf & "Dan,Rome,5" & vbLf
    Private uiThread As Thread
    Private mainForm As TextGrid.frmTextGrid
    Private pending As New List(Of Queue(Of Object))
    Private answered As New HashSet(Of Form)
    ' The run's own files: a file dialog that lists a crowded folder can fail under Xvfb.
    Private ReadOnly folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "tg" & Guid.NewGuid().ToString("N"))).FullName
    Private ReadOnly MonoConfig As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), ".mono", "mwf_config")

    ' Runs a test body on the UI thread with the default instance of frmTextGrid, the one the
    ' other forms reach (My.Forms keeps one per thread). A modal window still open after 60 s
    ' is closed and fails the test, so no run hangs.
    Public Sub Run(body As Action(Of TextGrid.frmTextGrid))
        If uiThread Is Nothing Then
            ' Mono's file dialogs start in the folder of the last run, kept in ~/.mono/mwf_config;
            ' that run's folder is gone, and a dialog that starts in it opens no file.
            IO.File.Delete(MonoConfig)
            Dim ready As New ManualResetEvent(False)
            uiThread = New Thread(Sub()
                                      mainForm = TextGrid.My.MyProject.Forms.frmTextGrid
                                      AddHandler mainForm.Shown, Sub() ready.Set()
                                      Application.Run(mainForm)
                                  End Sub)
            uiThread.SetApartmentState(ApartmentState.STA)
            uiThread.IsBackground = True
            uiThread.Start()
            ready.WaitOne()
        End If
        Dim failure As Exception = Nothing
        Dim done = mainForm.BeginInvoke(Sub()
                                            Try
                                                body(TextGrid.My.MyProject.Forms.frmTextGrid)
                                            Catch ex As Exception
                                                failure = ex
                                            End Try
                                        End Sub)
        Dim stuck As String = ""
        Do Until done.AsyncWaitHandle.WaitOne(60000)
            mainForm.BeginInvoke(Sub()
                                     stuck &= "[" & Modal()?.Text & "]"
                                     Modal()?.Close()
                                 End Sub)
        Loop
        mainForm.Invoke(Sub()
                            Dim left = pending.Sum(Function(q) q.Count)
                            pending.ForEach(Sub(q) q.Clear())
                            pending.Clear()
                            If failure Is Nothing AndAlso left > 0 Then failure = New Exception(left & " expected window(s) never came")
                            mainForm.SetContentChanged(False)
                        End Sub)
        If stuck <> "" Then Throw New Exception("Modal window(s) left open: " & stuck, failure)
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    Public Sub Quit()
        If uiThread Is Nothing Then Return
        ' A dialog closed after ShowDialog stays undisposed. Disposed here, none is left for the
        ' finalizer, which would lay out its owner after the domain's fonts are gone.
        mainForm.Invoke(Sub()
                            For Each f In answered
                                f.Dispose()
                            Next
                            Application.ExitThread()
                        End Sub)
        uiThread.Join()
        Directory.Delete(folder, True)
        ' Mono's config keeps the folder its file dialogs last used, now gone, and writes it to
        ' mwf_config when it is finalized as the domain ends: the file is deleted, as at the start,
        ' and that write is kept from happening.
        IO.File.Delete(MonoConfig)
        GC.SuppressFinalize(GetType(Form).Assembly.GetType("System.Windows.Forms.MWFConfig").GetField("Instance", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing))
    End Sub

    Private Function Modal() As Form
        Return Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
    End Function

    Public Function Find(Of T As Control)(c As Control) As List(Of T)
        Dim found = c.Controls.OfType(Of T)().ToList()
        For Each k As Control In c.Controls
            found.AddRange(Find(Of T)(k))
        Next
        Return found
    End Function

    ' Answers the next modal windows in turn. A String reply presses the button of that name; a
    ' reply "text>Button" first types the text into the window's text box (in a file dialog, its
    ' file name box). An Action(Of Form) reply does its own work. Each window's caption and
    ' message are recorded in the returned list.
    Public Function Answer(ParamArray replies As Object()) As List(Of String)
        Dim seen As New List(Of String)
        Dim queue As New Queue(Of Object)(replies)
        Dim last As Form = Nothing
        Dim t As New System.Windows.Forms.Timer With {.Interval = 50}
        pending.Add(queue)
        AddHandler t.Tick, Sub()
                               Dim f = Modal()
                               If queue.Count = 0 Then t.Stop()
                               If f Is Nothing OrElse f Is last OrElse queue.Count = 0 Then Return
                               last = f
                               answered.Add(f)
                               Dim field = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                               seen.Add(f.Text & ": " & If(field Is Nothing, "", CStr(field.GetValue(f))))
                               Dim reply = queue.Dequeue()
                               ' The reply runs after this tick, so a window it opens gets its own answer.
                               f.BeginInvoke(Sub()
                                                 If TypeOf reply Is Action(Of Form) Then
                                                     CType(reply, Action(Of Form))(f)
                                                     Return
                                                 End If
                                                 Dim parts = CStr(reply).Split(">"c)
                                                 If parts.Length = 2 Then
                                                     Dim box As Control = Find(Of TextBox)(f).FirstOrDefault()
                                                     If box Is Nothing Then box = Find(Of ComboBox)(f)(1)
                                                     box.Text = parts(0)
                                                 End If
                                                 Find(Of Button)(f).First(Function(b) b.Text.Replace("&", "") = parts.Last()).PerformClick()
                                             End Sub)
                           End Sub
        t.Start()
        Return seen
    End Function

    ' Lets the window handle its messages until the condition holds or the time is up.
    Public Sub Pump(Optional until As Func(Of Boolean) = Nothing, Optional ms As Integer = 3000)
        Dim sw = Diagnostics.Stopwatch.StartNew()
        Do While sw.ElapsedMilliseconds < ms AndAlso (until Is Nothing OrElse Not until())
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub

    ' Writes the text to a new temporary file with the given extension.
    Public Function Temp(ext As String, text As String) As String
        Dim file = Path.Combine(folder, Guid.NewGuid().ToString("N") & ext)
        IO.File.WriteAllText(file, text)
        Return file
    End Function

    ' Writes the text to a new temporary file with the given extension and loads it as the
    ' command line does.
    Public Function Load(g As TextGrid.frmTextGrid, Optional text As String = Sample, Optional ext As String = ".csv") As String
        Dim file = Temp(ext, text)
        g.LoadFile(file, "", "")
        Return file
    End Function

    Public Function Cells(g As TextGrid.frmTextGrid, col As Integer) As String
        Return String.Join(",", From r As DataGridViewRow In g.dgv.Rows Where Not r.IsNewRow Select CStr(r.Cells(col).FormattedValue))
    End Function

    ' Raises a control's event through its protected On... method, as a key press or click would.
    Public Sub Raise(c As Control, method As String, args As EventArgs)
        c.GetType().GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {args.GetType()}, Nothing).Invoke(c, {args})
    End Sub
End Module
