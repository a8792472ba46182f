Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs test code on one thread that owns every form, as the program's own UI thread does, and
''' answers the modal windows that the code opens, one answer a window, in order.
''' </summary>
Friend Module Ui

    Private ReadOnly Work As New BlockingCollection(Of Action)
    Private Worker As Thread
    Private ReadOnly Answers As New Queue(Of Action(Of Form))
    Private Current As Form
    Private WithEvents Clock As System.Windows.Forms.Timer

    ''' <summary>Titles of the windows that no answer was left for; they were closed.</summary>
    Friend ReadOnly Unanswered As New List(Of String)

    Friend Sub Run(ByVal Action As Action)
        SyncLock Work
            If Worker Is Nothing Then
                Worker = New Thread(Sub()
                                        For Each Item As Action In Work.GetConsumingEnumerable()
                                            Item()
                                        Next
                                    End Sub)
                Worker.SetApartmentState(ApartmentState.STA)
                Worker.IsBackground = True
                Worker.Start()
            End If
        End SyncLock
        Dim Fehler As Exception = Nothing
        Dim Fertig As New ManualResetEventSlim
        Work.Add(Sub()
                     Try
                         Unanswered.Clear()
                         If Clock Is Nothing Then Clock = New System.Windows.Forms.Timer With {.Interval = 100}
                         Clock.Start()
                         Action()
                     Catch ex As Exception
                         Fehler = ex
                     Finally
                         Answers.Clear()
                         Fertig.Set()
                     End Try
                 End Sub)
        If Not Fertig.Wait(TimeSpan.FromSeconds(90)) Then Throw New TimeoutException("The UI thread hangs.")
        If Fehler IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(Fehler).Throw()
    End Sub

    ''' <summary>Queues answers for the next modal windows, the first for the next one shown.</summary>
    Friend Sub Answer(ByVal ParamArray Antworten() As Action(Of Form))
        For Each Antwort In Antworten
            Answers.Enqueue(Antwort)
        Next
    End Sub

    Private Sub Clock_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Clock.Tick
        ' Mono pumps timers while it maps a new window, before the window's own loop runs: a window
        ' is answered only from that loop.
        Dim Namen = New StackTrace().GetFrames().Select(Function(Frame) Frame.GetMethod().Name).ToList()
        Dim Mapping = Namen.IndexOf("MapWindow")
        If Mapping >= 0 AndAlso Mapping < Namen.IndexOf("RunLoop") Then Exit Sub
        Dim Oben = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
        If Oben Is Nothing OrElse Oben Is Current Then Exit Sub
        ' The same window may be shown again at once: it counts as new once it has been hidden.
        Current = Oben
        AddHandler Oben.VisibleChanged, AddressOf Hidden
        ' The answer runs as a message of the window's own loop, not inside the timer's tick.
        Dim Fenster = Current
        If Answers.Count > 0 Then
            Dim Antwort = Answers.Dequeue()
            Fenster.BeginInvoke(Sub()
                                    Try
                                        Antwort(Fenster)
                                    Catch ex As Exception
                                        Unanswered.Add(Fenster.Text & ": " & ex.Message)
                                        Fenster.DialogResult = DialogResult.Cancel
                                    End Try
                                End Sub)
        Else
            Unanswered.Add(Fenster.Text & ": " & MessageText(Fenster))
            Fenster.BeginInvoke(Sub() Fenster.DialogResult = DialogResult.Cancel)
        End If
    End Sub

    Private Sub Hidden(ByVal sender As Object, ByVal e As EventArgs)
        If CType(sender, Form).Visible Then Exit Sub
        RemoveHandler CType(sender, Form).VisibleChanged, AddressOf Hidden
        If sender Is Current Then Current = Nothing
    End Sub

    ''' <summary>Answers a message box with the given result.</summary>
    Friend Function Says(ByVal Ergebnis As DialogResult) As Action(Of Form)
        Return Sub(f) f.DialogResult = Ergebnis
    End Function

    ''' <summary>Answers a file or folder dialog with the path: a file name is typed into the dialog and
    ''' taken with its accept button, a folder is set as the dialog's choice.</summary>
    Friend Function Picks(ByVal Dialog As CommonDialog, ByVal Pfad As String) As Action(Of Form)
        Return Sub(f)
                   If TypeOf Dialog Is FolderBrowserDialog Then
                       CType(Dialog, FolderBrowserDialog).SelectedPath = Pfad
                       f.DialogResult = DialogResult.OK
                   Else
                       Dim Feld = GetType(FileDialog).GetField("fileNameComboBox", BindingFlags.Instance Or BindingFlags.NonPublic)
                       CType(Feld.GetValue(Dialog), ComboBox).Text = Pfad
                       Click(f.AcceptButton)
                   End If
               End Sub
    End Function

    Friend Function MessageText(ByVal f As Form) As String
        Dim Feld = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
        If Feld Is Nothing Then Return ""
        Return CStr(Feld.GetValue(f))
    End Function

    ''' <summary>Raises a control's event as Windows would, through its protected On method.</summary>
    Friend Sub Raise(ByVal Ziel As Object, ByVal Methode As String, ByVal Args As EventArgs)
        Dim m = Ziel.GetType().GetMethods(BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public) _
            .First(Function(x) x.Name = Methode AndAlso x.GetParameters().Length = 1 AndAlso x.GetParameters()(0).ParameterType.IsAssignableFrom(Args.GetType()))
        m.Invoke(Ziel, {Args})
    End Sub

    ''' <summary>Clicks a button or menu item, as a user does, also in a window not yet painted.</summary>
    Friend Sub Click(ByVal Ziel As Object)
        Raise(Ziel, "OnClick", EventArgs.Empty)
    End Sub

    Friend Sub Key(ByVal Ziel As Control, ByVal Taste As Keys)
        Raise(Ziel, "OnKeyDown", New KeyEventArgs(Taste))
    End Sub

    Friend Sub DoubleClick(ByVal Ziel As Control)
        Raise(Ziel, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0))
    End Sub

End Module
