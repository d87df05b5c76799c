Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's Main on an STA thread of its own, as mono runs it, and lets a test read and
''' click the windows it opens. Dispose closes whatever is still open, so no test waits on a modal
''' window.
''' </summary>
Friend NotInheritable Class ProgramRun
    Implements IDisposable

    Private Shared ReadOnly WaitLimit As TimeSpan = TimeSpan.FromSeconds(20)
    Private ReadOnly _thread As Thread
    Private _failure As Exception

    Public Sub New(ParamArray arguments As String())
        ' Started from its output folder, where Mono finds the checker EvteTor.exe.
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        ReadAfresh()
        _thread = New Thread(Sub()
                                 Try
                                     EvteTorMain.Main(arguments)
                                 Catch ex As Exception
                                     _failure = ex
                                 End Try
                             End Sub)
        _thread.SetApartmentState(ApartmentState.STA)
        _thread.IsBackground = True
        _thread.Start()
    End Sub

    ''' <summary>The dialog of type T once the host window shows it.</summary>
    Public Function WaitForDialog(Of T As Dialog)() As T
        Return WaitFor(Function()
                           Dim host = OpenForms().OfType(Of BaseDialog)().FirstOrDefault()
                           If host Is Nothing OrElse Not host.IsHandleCreated Then Return Nothing
                           Return DirectCast(host.Invoke(Function() host.Controls.OfType(Of T)().FirstOrDefault()), T)
                       End Function)
    End Function

    ''' <summary>Reads a value on the window's own thread.</summary>
    Public Function Read(Of TResult)(ByVal dialog As Control, ByVal reader As Func(Of TResult)) As TResult
        Return DirectCast(dialog.Invoke(reader), TResult)
    End Function

    ''' <summary>Changes something on the window's own thread.</summary>
    Public Sub Change(ByVal dialog As Control, ByVal change As Action)
        dialog.Invoke(change)
    End Sub

    ''' <summary>Clicks without waiting, since the click may open a modal message box.</summary>
    Public Sub Click(ByVal dialog As Control, ByVal button As Button)
        dialog.BeginInvoke(New MethodInvoker(AddressOf button.PerformClick))
    End Sub

    ''' <summary>Closes the next message box and returns its text.</summary>
    Public Function CloseMessage() As String
        Dim box = WaitFor(Function() OpenForms().FirstOrDefault(Function(f) f.GetType.Name = "MessageBoxForm" AndAlso f.IsHandleCreated))
        Dim text = CStr(box.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box))
        box.Invoke(New MethodInvoker(AddressOf box.Close))
        Return text
    End Function

    ''' <summary>True when Main has returned.</summary>
    Public Function Ended() As Boolean
        Dim done = _thread.Join(WaitLimit)
        If _failure IsNot Nothing Then Throw New Exception("Main failed", _failure)
        Return done
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each form In OpenForms().Reverse()
            If form.IsHandleCreated Then form.Invoke(New MethodInvoker(AddressOf form.Close))
        Next
        _thread.Join(WaitLimit)
    End Sub

    Private Shared Function OpenForms() As Form()
        Try
            Return Application.OpenForms.Cast(Of Form)().ToArray()
        Catch ex As InvalidOperationException
            Return New Form() {}
        End Try
    End Function

    Private Shared Function WaitFor(Of TResult As Class)(ByVal probe As Func(Of TResult)) As TResult
        Dim clock = Stopwatch.StartNew()
        Do
            Dim found = probe()
            If found IsNot Nothing Then Return found
            Thread.Sleep(50)
        Loop While clock.Elapsed < WaitLimit
        Throw New TimeoutException("Nothing of type " & GetType(TResult).Name & " showed.")
    End Function

End Class
