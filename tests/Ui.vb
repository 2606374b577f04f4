<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program as it runs itself, MainFrm.Main on a thread of its own, and runs each test's
''' steps on that thread. Modal dialogs that a step opens are answered in turn from a timer.
''' </summary>
Public Module Ui
    Private MainWindow As Form = Nothing

    Sub New()
        VisualDatabaseCreator.My.MySettings.Default.Auto_Open = False
    End Sub

    ''' <summary>The window that Main runs, the one the user sees; started again once closed.</summary>
    Public ReadOnly Property Main As MainFrm
        Get
            Start()
            Return MainWindow
        End Get
    End Property

    Private Sub Start()
        If MainWindow IsNot Nothing AndAlso Not MainWindow.IsDisposed Then Exit Sub
        Dim uiThread As New Threading.Thread(AddressOf MainFrm.Main) With {.IsBackground = True}
        uiThread.SetApartmentState(Threading.ApartmentState.STA)
        uiThread.Start()
        ' Forms of an earlier run, such as Mono's printing status forms, may still be listed.
        Do While MainWindow Is Nothing OrElse MainWindow.IsDisposed
            Threading.Thread.Sleep(50)
            MainWindow = Application.OpenForms.OfType(Of MainFrm).FirstOrDefault(Function(f) f.IsHandleCreated AndAlso Not f.IsDisposed)
        Loop
    End Sub

    ''' <summary>
    ''' Runs steps on the program's thread. Each answer is handed the next modal dialog that opens;
    ''' a dialog with no answer left is cancelled and fails the test, as do an answer left over and a
    ''' main window left disabled.
    ''' </summary>
    Public Sub Run(ByVal steps As Action, ParamArray answers As Action(Of Form)())
        Start()
        Dim failure As Exception = Nothing
        Dim pending As New Queue(Of Action(Of Form))(answers)
        Dim done As New Threading.ManualResetEvent(False)
        MainWindow.BeginInvoke(Sub()
                              Dim answered As New HashSet(Of Form)
                              Dim timer As New Timer With {.Interval = 100}
                              AddHandler timer.Tick,
                                  Sub()
                                      Dim dialog As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal AndAlso f.Visible AndAlso Not answered.Contains(f))
                                      If dialog Is Nothing Then Exit Sub
                                      answered.Add(dialog)
                                      ' Forgotten once hidden: a file dialog shows the same form again, maybe between two ticks.
                                      AddHandler dialog.VisibleChanged, Sub() If Not dialog.Visible Then answered.Remove(dialog)
                                      If pending.Count = 0 Then
                                          If failure Is Nothing Then failure = New Exception("Unexpected dialog: " & dialog.Text & " " & String.Join(" ", dialog.Controls.Cast(Of Control).Select(Function(c) c.Text)))
                                          dialog.DialogResult = DialogResult.Cancel
                                      Else
                                          ' Posted, so that dialogs the answer opens meet a timer free to tick.
                                          Dim answer As Action(Of Form) = pending.Dequeue()
                                          dialog.BeginInvoke(Sub()
                                                                 Try
                                                                     answer(dialog)
                                                                 Catch ex As Exception
                                                                     If failure Is Nothing Then failure = ex
                                                                     If Not dialog.IsDisposed Then dialog.DialogResult = DialogResult.Cancel
                                                                 End Try
                                                             End Sub)
                                      End If
                                  End Sub
                              timer.Start()
                              Try
                                  steps()
                                  ' A dialog may follow a step that only posts a message, as Close does.
                                  Dim waitUntil As Date = Now.AddSeconds(5)
                                  Do While pending.Count > 0 And Now < waitUntil
                                      Application.DoEvents()
                                      Threading.Thread.Sleep(10)
                                  Loop
                                  If Not MainWindow.IsDisposed And Not MainWindow.Enabled Then Throw New Exception("The main window was left disabled.")
                              Catch ex As Exception
                                  If failure Is Nothing Then failure = ex
                              End Try
                              timer.Dispose()
                              done.Set()
                          End Sub)
        If Not done.WaitOne(60000) Then Throw New TimeoutException("The steps did not finish; open: " & String.Join(", ", Application.OpenForms.Cast(Of Form).Select(Function(f) f.Text & If(f.Modal, " modal", "") & If(f.Visible, " visible", ""))))
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
        Assert.True(pending.Count = 0, pending.Count & " dialog(s) expected but not shown")
    End Sub

    ''' <summary>Raises a control's event as a user's action does, through its protected On... method.</summary>
    Public Sub Raise(ByVal target As Control, ByVal onEvent As String, ByVal e As EventArgs)
        target.GetType().GetMethod(onEvent, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, Nothing, {e.GetType()}, Nothing).Invoke(target, {e})
    End Sub

    ''' <summary>Whether a control paints something dark, such as its text, on its background.</summary>
    Public Function DrawsText(ByVal target As Control) As Boolean
        Using picture As New Bitmap(target.Width, target.Height)
            target.DrawToBitmap(picture, New Rectangle(Point.Empty, target.Size))
            Return Enumerable.Range(0, picture.Width * picture.Height).Any(Function(i) picture.GetPixel(i Mod picture.Width, i \ picture.Width).GetBrightness() < 0.5)
        End Using
    End Function

    ''' <summary>Answers a message box, or closes any dialog, with the given result.</summary>
    Public Function Reply(ByVal result As DialogResult) As Action(Of Form)
        Return Sub(dialog) dialog.DialogResult = result
    End Function

    ''' <summary>Types into an input box or a file dialog's name box and accepts it.</summary>
    Public Function Type(ByVal text As String) As Action(Of Form)
        Return Sub(dialog)
                   Dim box As Control = dialog.Controls.OfType(Of TextBox).FirstOrDefault()
                   If box Is Nothing Then box = dialog.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                   box.Text = text
                   CType(dialog.AcceptButton, Button).PerformClick()
               End Sub
    End Function
End Module
