<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program as its Sub Main does (the VB application framework, on an STA thread of its
''' own, so My.Application and the default forms are its own), continues the trial in the licence
''' dialog as a user would, and lets a test act on the forms and answer the modal dialogs.
''' </summary>
Public Class ProgramRun
    Implements IDisposable

    Private Shared ReadOnly Timeout As TimeSpan = TimeSpan.FromSeconds(30)
    Private ReadOnly uiThread As Threading.Thread
    Private ReadOnly shown As New Threading.ManualResetEventSlim()
    Private mainForm As frmMain
    Private ReadOnly answered As New HashSet(Of Form)
    Private ReadOnly shownForms As New HashSet(Of Form)

    Public Sub New(ParamArray args As String())
        Me.New(True, args)
    End Sub

    Public Sub New(ByVal continueTrial As Boolean, ParamArray args As String())
        uiThread = New Threading.Thread(Sub()
                                            mainForm = ORCA_Patient_Copy.My.MyProject.Forms.frmMain
                                            AddHandler mainForm.Shown, Sub() shown.Set()
                                            ORCA_Patient_Copy.My.MyProject.Application.Run(args)
                                        End Sub)
        uiThread.SetApartmentState(Threading.ApartmentState.STA)
        uiThread.IsBackground = True
        uiThread.Start()
        If continueTrial Then Click(WaitFor(Of frmKaniPass)().cmdTrial)
    End Sub

    ''' <summary>The stand-ins' settings, as a user enters them once; zip lookup off.</summary>
    Public Shared Sub Configure()
        For Each pair In {"IPAddress=127.0.0.1", "Port=5432", "DBName=orca", "User=orca", "Password=orca", "KanjyaKeta=6"}
            SaveSetting(strAppName, "ORCA", pair.Split("="c)(0), pair.Split("="c)(1))
        Next
        For Each pair In {"Host=127.0.0.1", "Port=8000", "User=ormaster", "Password=ormaster"}
            SaveSetting(strAppName, "ORCA_API", pair.Split("="c)(0), pair.Split("="c)(1))
        Next
        SaveSetting(strAppName, "ZipService", "Use", "0")
    End Sub

    ''' <summary>The main form, once its Load has run and it is shown.</summary>
    Public ReadOnly Property Main As frmMain
        Get
            If Not shown.Wait(Timeout) Then Throw New TimeoutException("frmMain was not shown")
            Return mainForm
        End Get
    End Property

    Private Shared Function OpenForms() As Form()
        Do
            Try
                Return Application.OpenForms.Cast(Of Form)().ToArray()
            Catch ex As InvalidOperationException
            End Try
        Loop
    End Function

    ''' <summary>Waits until a form of type T is shown, and returns it.</summary>
    Public Function WaitFor(Of T As Form)() As T
        Return CType(WaitFor(Function(f) TypeOf f Is T), T)
    End Function

    ''' <summary>Waits for a message box not yet answered, answers it with OK and returns its text.</summary>
    Public Function Message() As String
        Dim box As Form = WaitFor(Function(f) f.GetType().Name = "MessageBoxForm" AndAlso Not answered.Contains(f))
        answered.Add(box)
        Dim text As String = CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box))
        box.Invoke(Sub() box.DialogResult = DialogResult.OK)
        Do While IsOpen(box)
            Threading.Thread.Sleep(20)
        Loop
        Return text
    End Function

    ''' <summary>Waits until a form that matches is shown (for Mono's own dialogs), and returns it.</summary>
    Public Function WaitFor(ByVal match As Func(Of Form, Boolean)) As Form
        Dim limit As DateTime = DateTime.Now + Timeout
        Do
            Dim found As Form = OpenForms().FirstOrDefault(Function(f) match(f) AndAlso f.IsHandleCreated AndAlso f.Visible)
            If found IsNot Nothing Then
                shownForms.Add(found)
                Return found
            End If
            If DateTime.Now > limit Then Throw New TimeoutException("the form was not shown")
            Threading.Thread.Sleep(50)
        Loop
    End Function

    ''' <summary>A form stays open until it is hidden and its modal loop is over, so the lines after its
    ''' caller's ShowDialog run before a test's next Ui. Mono takes a closing dialog out of OpenForms
    ''' while its loop still runs, so OpenForms alone can't tell.</summary>
    Private Shared Function IsOpen(ByVal f As Form) As Boolean
        Return f.Visible OrElse f.Modal
    End Function

    ''' <summary>True when no form of type T, shown now or returned by WaitFor, stays open within a few
    ''' seconds.</summary>
    Public Function Closed(Of T As Form)() As Boolean
        For i As Integer = 1 To 100
            If Not OpenForms().Concat(shownForms).OfType(Of T)().Any(AddressOf IsOpen) Then Return True
            Threading.Thread.Sleep(50)
        Next
        Return False
    End Function

    ''' <summary>Runs an action on the program's thread and waits for it.</summary>
    Public Sub Ui(ByVal action As Action)
        Main.Invoke(action)
    End Sub

    Public Function Ui(Of TResult)(ByVal read As Func(Of TResult)) As TResult
        Return CType(Main.Invoke(read), TResult)
    End Function

    ''' <summary>Types text as key presses (WM_CHAR), as a keyboard without IME would.</summary>
    Public Sub Type(ByVal box As Control, ByVal text As String)
        Dim wndProc As Reflection.MethodInfo = GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        For Each ch As Char In text
            Ui(Sub() wndProc.Invoke(box, {System.Windows.Forms.Message.Create(box.Handle, &H102, New IntPtr(AscW(ch)), IntPtr.Zero)}))
        Next
    End Sub

    ''' <summary>Clicks without waiting, as a modal dialog may open.</summary>
    Public Sub Click(ByVal button As Button)
        button.BeginInvoke(Sub() button.PerformClick())
    End Sub

    Public Sub Click(ByVal item As ToolStripMenuItem)
        Main.BeginInvoke(Sub() item.PerformClick())
    End Sub

    ''' <summary>Closes the program's forms until its thread ends. Mono at times ignores a Close just
    ''' after a dialog, and at times keeps the loop running once the main form is gone; that loop is
    ''' aborted, so that no two runs share the display.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Dim limit As DateTime = DateTime.Now + Timeout
        Do While uiThread.IsAlive AndAlso DateTime.Now < limit
            For Each f As Form In OpenForms().Reverse()
                Try
                    f.Invoke(Sub() f.Close())
                Catch ex As Exception
                End Try
            Next
            If Not uiThread.Join(1000) AndAlso mainForm.IsDisposed Then uiThread.Abort()
        Loop
    End Sub
End Class
