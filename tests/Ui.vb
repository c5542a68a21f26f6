Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the tests' form work on one thread with its own message loop, as the program runs it: the
''' default form instances of My.Forms belong to the thread that made them.
''' </summary>
Friend Module Ui
    Private host As Control

    Public Sub Run(ByVal action As Action)
        If host Is Nothing Then
            Dim ready As New ManualResetEvent(False)
            Dim loopThread As New Thread(Sub()
                                             host = New Control()
                                             host.CreateControl()
                                             ready.Set()
                                             Application.Run()
                                         End Sub)
            loopThread.IsBackground = True
            loopThread.SetApartmentState(ApartmentState.STA)
            loopThread.Start()
            ready.WaitOne()
            ' The loop ends itself when the test domain unloads: aborting it inside Mono's X11 loop
            ' can hang the run.
            AddHandler AppDomain.CurrentDomain.DomainUnload, Sub()
                                                                 host.Invoke(New MethodInvoker(AddressOf Application.ExitThread))
                                                                 loopThread.Join(5000)
                                                             End Sub
        End If
        Dim failure As Exception = Nothing
        host.Invoke(New MethodInvoker(Sub()
                                          Try
                                              action()
                                          Catch ex As Exception
                                              failure = ex
                                          End Try
                                      End Sub))
        If failure IsNot Nothing Then ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>
    ''' Starts the program's main form the way My.Application does, and shows it.
    ''' </summary>
    Public Function StartProgram() As frmNeonFlatData
        Dim app = WindowsApplication1.My.MyProject.Application
        Dim appType As Type = app.GetType().BaseType
        If WindowsApplication1.My.MyProject.Forms.m_frmNeonFlatData IsNot Nothing Then
            WindowsApplication1.My.MyProject.Forms.m_frmNeonFlatData.Dispose()
        End If
        app.GetType().GetMethod("OnCreateMainForm", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(app, Nothing)
        Dim form As frmNeonFlatData = appType.GetProperty("MainForm", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(app)
        form.Show()
        ' Xvfb has no window manager to activate the window, so the test raises Activated.
        GetType(Form).GetMethod("OnActivated", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, {EventArgs.Empty})
        Pump(300)
        Return form
    End Function

    ''' <summary>
    ''' Starts the program and puts it in the state an accepted CID code leaves: a code in the list
    ''' and the form's own unlock steps run.
    ''' </summary>
    Public Function StartUnlocked() As frmNeonFlatData
        Dim form As frmNeonFlatData = StartProgram()
        form.cmbCID.Items.Add("0001")
        form.cmbCID.Text = "0001"
        CallHidden(form, "UnblockForm")
        Return form
    End Function

    Public Function CallHidden(ByVal target As Object, ByVal name As String, ByVal ParamArray args() As Object) As Object
        Return target.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, args)
    End Function

    ''' <summary>
    ''' Types keys into a box as the keyboard does: each key goes through KeyPress and lands in the
    ''' box unless a handler takes it.
    ''' </summary>
    Public Sub TypeInto(ByVal box As TextBox, ByVal keys As String)
        For Each key As Char In keys
            Dim press As New KeyPressEventArgs(key)
            CallHidden(box, "OnKeyPress", press)
            If Not press.Handled Then
                box.Text = If(press.KeyChar = vbBack, Left(box.Text, Math.Max(0, Len(box.Text) - 1)), box.Text & press.KeyChar)
            End If
        Next
    End Sub

    Public Sub MouseDownOn(ByVal target As Control)
        CallHidden(target, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0))
    End Sub

    Public Sub MouseUpOn(ByVal target As Control)
        CallHidden(target, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0))
    End Sub

    ''' <summary>
    ''' Answers a file dialog with a path, as a user types it into the dialog's file name box and
    ''' clicks its Open or Save button (Mono's dialog holds both in private fields).
    ''' </summary>
    Public Function ChooseFile(ByVal fileDialog As FileDialog, ByVal path As String) As Action(Of Form)
        Return Sub(dialog)
                   Dim part = Function(name As String) GetType(FileDialog).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(fileDialog)
                   CType(part("fileNameComboBox"), ComboBox).Text = path
                   CType(part("openSaveButton"), Button).PerformClick()
               End Sub
    End Function

    ''' <summary>
    ''' Lets the message loop run, timers included, for about the given time.
    ''' </summary>
    Public Sub Pump(ByVal milliseconds As Integer)
        Dim until As Date = Date.Now.AddMilliseconds(milliseconds)
        Do
            Application.DoEvents()
            Thread.Sleep(5)
        Loop Until Date.Now > until
    End Sub

    ''' <summary>
    ''' Pumps the message loop until the condition holds, failing after the given seconds.
    ''' </summary>
    Public Sub WaitFor(ByVal condition As Func(Of Boolean), ByVal seconds As Integer, ByVal what As String)
        Dim until As Date = Date.Now.AddSeconds(seconds)
        Do Until condition()
            If Date.Now > until Then Throw New TimeoutException("Timed out waiting for " & what)
            Application.DoEvents()
            Thread.Sleep(5)
        Loop
    End Sub

    ''' <summary>
    ''' Runs action; each dialog that opens modally meanwhile goes to the next answer in turn, and
    ''' one past the answers is closed. Returns the dialogs' texts in the order they opened.
    ''' </summary>
    Public Function Answering(ByVal action As Action, ByVal ParamArray answers() As Action(Of Form)) As List(Of String)
        Dim texts As New List(Of String)
        Dim seen As New List(Of Form)
        Dim watcher As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler watcher.Tick, Sub()
                                     For Each dialog As Form In Application.OpenForms.Cast(Of Form).ToList()
                                         If dialog.Modal AndAlso dialog.Visible AndAlso Not seen.Contains(dialog) Then
                                             seen.Add(dialog)
                                             texts.Add(DialogText(dialog))
                                             If seen.Count <= answers.Length Then
                                                 answers(seen.Count - 1)(dialog)
                                             Else
                                                 dialog.DialogResult = DialogResult.Cancel
                                             End If
                                         End If
                                     Next
                                 End Sub
        watcher.Start()
        Try
            action()
        Finally
            watcher.Stop()
            watcher.Dispose()
        End Try
        Return texts
    End Function

    Public Function DialogText(ByVal dialog As Form) As String
        Dim field As FieldInfo = dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        If field IsNot Nothing Then Return field.GetValue(dialog)
        Return String.Join(" ", dialog.Controls.Cast(Of Control).Select(Function(c) c.Text))
    End Function

    Public ReadOnly Yes As Action(Of Form) = Sub(dialog) dialog.DialogResult = DialogResult.Yes
    Public ReadOnly No As Action(Of Form) = Sub(dialog) dialog.DialogResult = DialogResult.No
    Public ReadOnly OK As Action(Of Form) = Sub(dialog) dialog.DialogResult = DialogResult.OK
End Module
