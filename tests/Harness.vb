' Test harness: runs the board stand-in in a folder of its own and drives the program's own
' Mainform (the default instance that the program's start shows) on one UI thread.
Imports System.Diagnostics
Imports System.Reflection
Imports System.Threading

''' <summary>
''' Every class marked Collection("Board") shares one BoardFixture, built before the first of them
''' and disposed after the last, and xUnit runs the tests of one collection one at a time, as the
''' single board process and UI thread need.
''' </summary>
<CollectionDefinition("Board")>
Public Class BoardCollection
    Implements ICollectionFixture(Of BoardFixture)
End Class

Public Class BoardFixture
    Implements IDisposable

    Private ReadOnly board As Process
    Private uiForm As Form

    Public Sub New()
        Harness.Folder = Path.Combine(Path.GetTempPath(), "picmax-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Harness.Folder)
        Directory.SetCurrentDirectory(Harness.Folder)
        ' part.txt must exist before the board starts, since the board gets that file name as its
        ' argument.
        Harness.SetPart("")
        Dim info As New ProcessStartInfo("mono", Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "PICMaxBoard.exe") & " part.txt")
        info.WorkingDirectory = Harness.Folder
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        board = Process.Start(info)
        ' Output lines arrive on a pool thread, so each one is added under the same lock that
        ' Requests takes.
        AddHandler board.OutputDataReceived, Sub(s, e)
                                                  If e.Data IsNot Nothing Then SyncLock Harness.Log : Harness.Log.Add(e.Data) : End SyncLock
                                              End Sub
        board.BeginOutputReadLine()
        Dim ready As New ManualResetEvent(False)
        Dim ui As New Thread(Sub()
                                 uiForm = New Form()
                                 ' Reading Handle creates the window on this thread, which
                                 ' BeginInvoke in Run needs; ready is set only after that.
                                 Dim h As IntPtr = uiForm.Handle
                                 ready.Set()
                                 ' Runs a message loop with no main form; the thread is STA as
                                 ' WinForms requires, and background so it doesn't keep the
                                 ' process alive.
                                 Application.Run()
                             End Sub)
        ui.IsBackground = True
        ui.SetApartmentState(ApartmentState.STA)
        ui.Start()
        ready.WaitOne()
        Harness.UiForm = uiForm
        Dim started As Date = Now
        ' Waits up to 30 seconds for the board's first output line as the sign that it is up, and
        ' goes on silently if none comes.
        While Harness.Log.Count = 0 And Now < started.AddSeconds(30)
            Thread.Sleep(50)
        End While
        Harness.Run(Sub()
                        Harness.F.Show()
                        Harness.Connect()
                    End Sub)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not board.HasExited Then board.Kill()
        ' Leaves the folder before deleting it with its contents.
        Directory.SetCurrentDirectory(Path.GetTempPath())
        Directory.Delete(Harness.Folder, True)
    End Sub
End Class

Public Module Harness
    Public Folder As String
    Public ReadOnly Log As New List(Of String)
    Friend UiForm As Form

    Friend ReadOnly Property F As PICMax.Mainform
        Get
            Return PICMax.My.MyProject.Forms.Mainform
        End Get
    End Property

    ''' <summary>Runs a test body on the UI thread and hands back what it threw.</summary>
    Public Sub Run(body As Action)
        Dim failure As Exception = Nothing
        ' The body is queued on UiForm's thread, and an exception is caught there, so the UI loop
        ' keeps running; it is rethrown here wrapped, with the original as inner.
        Dim done As IAsyncResult = UiForm.BeginInvoke(Sub()
                                                          Try
                                                              ' The program's users run a German Windows.
                                                              Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
                                                              body()
                                                          Catch ex As Exception
                                                              failure = ex
                                                          End Try
                                                      End Sub)
        If Not done.AsyncWaitHandle.WaitOne(TimeSpan.FromSeconds(120)) Then Throw New TimeoutException("UI thread hangs")
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    '''<summary>The file box text that puts the program's file into the test folder.</summary>
    Friend Function PcName(name As String) As String
        ' Gives a path relative to Application.StartupPath, unescaped so spaces stay plain. The
        ' tests expect the program to add .dat, and numbered suffixes such as _1 for several
        ' files, which PcFile matches.
        Return Uri.UnescapeDataString(New Uri(Application.StartupPath & "/").MakeRelativeUri(New Uri(Path.Combine(Folder, name))).ToString())
    End Function

    Friend Function PcFile(name As String) As String
        Return Path.Combine(Folder, name & ".dat")
    End Function

    Public Sub SetPart(text As String)
        File.WriteAllText(Path.Combine(Folder, "part.txt"), text.Replace(";", vbLf))
    End Sub

    ''' <summary>Pumps messages until the condition holds; False when the time runs out.</summary>
    Public Function Pump(condition As Func(Of Boolean), Optional seconds As Double = 10) As Boolean
        Dim limit As Date = Now.AddSeconds(seconds)
        ' DoEvents lets timers, board answers and invokes run while the body holds the UI thread;
        ' without it the condition could never change. A condition that is already true returns
        ' True at once.
        While Not condition()
            If Now > limit Then Return False
            Application.DoEvents()
            Thread.Sleep(5)
        End While
        Return True
    End Function

    Public Sub Wait(seconds As Double)
        ' The condition is never true, so it pumps messages for the whole time.
        Pump(Function() False, seconds)
    End Sub

    '''<summary>Runs the action once, after the given time, from the message loop.</summary>
    Public Sub Later(seconds As Double, action As Action)
        ' A WinForms timer ticks on the UI thread only while messages are pumped; stopping on the
        ' first tick makes the action run once.
        Dim t As New System.Windows.Forms.Timer With {.Interval = CInt(seconds * 1000)}
        AddHandler t.Tick, Sub()
                               t.Stop()
                               action()
                           End Sub
        t.Start()
    End Sub

    '''<summary>Runs the action while the board answers nothing, and clicks Disconnect after a second.</summary>
    Friend Sub Silent(action As Action)
        SetPart("device=none")
        ' The Disconnect click fires only if the action pumps messages during that second, as Poll
        ' does.
        Later(1, Sub() F.B_Connect.PerformClick())
        action()
        SetPart("")
    End Sub

    '''<summary>Starts the polling with the button, waits for the condition, stops it again.</summary>
    Friend Function Poll(start As Button, condition As Func(Of Boolean)) As Boolean
        start.PerformClick()
        Dim seen As Boolean = Pump(condition)
        ' A caption that still reads Stop means the polling runs, so a second click ends it.
        If start.Text = "Stop" Then start.PerformClick()
        Return seen
    End Function

    Public Function Requests() As String()
        SyncLock Log
            ' Copies and clears under one lock, so each call returns the lines since the previous
            ' call and loses none in between.
            Dim copy() As String = Log.ToArray()
            Log.Clear()
            Return copy
        End SyncLock
    End Function

    Friend Sub Connect()
        ' Clicks only when not connected, so a second call does nothing more.
        If F.B_Connect.Text = "Connect" Then F.B_Connect.PerformClick()
        Assert.Equal("Disconnect", F.B_Connect.Text)
    End Sub

    Friend Sub Tab(page As TabPage)
        ' Selecting the current page again changes nothing, so a detour over page 0 makes the
        ' program see a tab change each time.
        If F.TabTool.SelectedTab Is page Then F.TabTool.SelectedIndex = 0
        F.TabTool.SelectedTab = page
    End Sub

    ''' <summary>
    ''' Runs the action while answering the modal dialogs it opens: each message box is clicked
    ''' away after onMessage saw its text, and the file dialog is given fileName. Returns the texts.
    ''' </summary>
    Public Function Answering(action As Action, Optional onMessage As Action(Of String) = Nothing, Optional dialog As FileDialog = Nothing, Optional fileName As String = Nothing) As List(Of String)
        Dim texts As New List(Of String)
        ' Ticks every 100 ms on the UI thread; the modal loops that the action opens keep pumping
        ' messages, so the timer runs inside them.
        Dim t As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               ' Works on a copy of OpenForms, because clicking a button closes
                               ' its form during the loop.
                               For Each open As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                   If open.GetType().Name = "MessageBoxForm" AndAlso open.Visible Then
                                       ' This text, the buttons and the dialog fields below are
                                       ' read by name from non-public fields of the WinForms
                                       ' implementation in use.
                                       Dim text As String = CStr(Field(open, "msgbox_text"))
                                       texts.Add(text)
                                       If onMessage IsNot Nothing Then onMessage(text)
                                       CType(Field(open, "buttons"), Button())(0).PerformClick()
                                   End If
                               Next
                               If dialog IsNot Nothing AndAlso CType(Field(dialog, "form"), Form).Visible Then
                                   CType(Field(dialog, "fileNameComboBox"), ComboBox).Text = fileName
                                   CType(Field(dialog, "openSaveButton"), Button).PerformClick()
                               End If
                           End Sub
        t.Start()
        Try
            action()
        Finally
            t.Stop()
        End Try
        Return texts
    End Function

    Private Function Field(target As Object, name As String) As Object
        Dim type As Type = target.GetType()
        ' Walks up the base types to the one that declares the field.
        While type.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance) Is Nothing
            type = type.BaseType
        End While
        Return type.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(target)
    End Function
End Module
