Imports System.Threading
Imports System.Collections.Concurrent

''' <summary>
''' Runs the program's forms on one UI thread and answers their modal dialogs from a timer, in the
''' order the test queues the answers.
''' </summary>
Public Module Ui
    Private ReadOnly Jobs As New BlockingCollection(Of Action)
    Private UiThread As Thread
    Private ReadOnly Answers As New Queue(Of KeyValuePair(Of Func(Of Form, Boolean), Action(Of Form)))
    Private WithEvents Ticker As Windows.Forms.Timer
    ''' <summary>The titles of the message boxes answered so far.</summary>
    Public ReadOnly Seen As New List(Of String)
    ''' <summary>The first failure inside an answer: the dialogs are then cancelled until the test ends.</summary>
    Private AnswerFault As Exception

    Public Sub Run(ByVal body As Action)
        SyncLock Jobs
            If UiThread Is Nothing Then
                UiThread = New Thread(Sub()
                                          ' A fault in an event handler fails the test instead of opening a dialog.
                                          Application.SetUnhandledExceptionMode(UnhandledExceptionMode.ThrowException)
                                          For Each job In Jobs.GetConsumingEnumerable()
                                              job()
                                          Next
                                      End Sub)
                UiThread.SetApartmentState(ApartmentState.STA)
                UiThread.IsBackground = True
                UiThread.Start()
            End If
        End SyncLock
        Dim failure As Exception = Nothing
        Dim done As New ManualResetEventSlim
        Jobs.Add(Sub()
                     Try
                         Answers.Clear()
                         Seen.Clear()
                         AnswerFault = Nothing
                         If Ticker Is Nothing Then Ticker = New Windows.Forms.Timer With {.Interval = 150}
                         Ticker.Start()
                         body()
                     Catch ex As Exception
                         failure = ex
                     Finally
                         Ticker.Stop()
                         For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                             f.Dispose()
                         Next
                         ' The test's fonts and bitmaps are finalized now, while no thread draws: libgdiplus is
                         ' not safe when its finalizer frees a font while this thread lays out text.
                         GC.Collect()
                         GC.WaitForPendingFinalizers()
                         done.Set()
                     End Try
                 End Sub)
        If Not done.Wait(120000) Then Throw New TimeoutException("The forms did not finish")
        If AnswerFault IsNot Nothing Then failure = AnswerFault
        If failure IsNot Nothing Then Throw New Exception(failure.Message & " " & failure.StackTrace, failure)
    End Sub

    ''' <summary>Queues an answer: it acts on the top modal form once that form is its own.</summary>
    Public Sub Answer(ByVal isMine As Func(Of Form, Boolean), ByVal act As Action(Of Form))
        Answers.Enqueue(New KeyValuePair(Of Func(Of Form, Boolean), Action(Of Form))(isMine, act))
    End Sub

    ''' <summary>Queues an answer for the next form of type T.</summary>
    Public Sub Answer(Of T As Form)(ByVal act As Action(Of T))
        Answer(Function(f) TypeOf f Is T, Sub(f) act(CType(f, T)))
    End Sub

    ''' <summary>Queues a press of the button with that caption on the next message box.</summary>
    Public Sub AnswerBox(ByVal caption As String)
        Answer(Function(f) f.GetType().Name = "MessageBoxForm",
               Sub(f)
                   Seen.Add(f.Text)
                   Press(f, caption)
               End Sub)
    End Sub

    Public Sub Press(ByVal f As Control, ByVal caption As String)
        For Each c As Control In f.Controls
            If TypeOf c Is Button AndAlso c.Text.Replace("&", "") = caption Then
                CType(c, Button).PerformClick()
                Exit Sub
            End If
            Press(c, caption)
        Next
    End Sub

    Private Sub Ticker_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Ticker.Tick
        Dim top As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Visible)
        If top Is Nothing OrElse Not top.Modal OrElse Not top.Enabled OrElse Not FromDialogLoop() Then Exit Sub
        ' Mono's print preview says so where the machine has no printer; it is no answer of a test's.
        Dim boxText As Reflection.FieldInfo = top.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        If boxText IsNot Nothing AndAlso Convert.ToString(boxText.GetValue(top)).StartsWith("No printers") Then
            Press(top, "OK")
            Exit Sub
        End If
        If AnswerFault IsNot Nothing Then
            top.DialogResult = DialogResult.Cancel
            Exit Sub
        End If
        If Answers.Count = 0 Then Exit Sub
        ' The answer may open the next dialog: it runs after this tick, so the timer goes on.
        If Answers.Peek().Key(top) Then
            Dim act As Action(Of Form) = Answers.Dequeue().Value
            top.BeginInvoke(Sub()
                                Try
                                    act.Invoke(top)
                                Catch ex As Exception
                                    If AnswerFault Is Nothing Then AnswerFault = ex
                                End Try
                            End Sub)
        End If
    End Sub

    ''' <summary>
    ''' True when the tick comes from the top dialog's own message loop: one loop runs for each dialog
    ''' shown, and none of the program's code stands between the tick and the innermost loop. Else a
    ''' dialog that has closed is still unwinding, or the program is pumping messages in the middle of
    ''' its work, and the code that makes the dialog below ready (enabling its buttons) has yet to run.
    ''' </summary>
    Private Function FromDialogLoop() As Boolean
        Dim nLoops As Integer = 0
        Dim lProgram As Boolean = False
        For Each fr As StackFrame In New StackTrace().GetFrames()
            Dim m As Reflection.MethodBase = fr.GetMethod()
            If m Is Nothing OrElse m.DeclaringType Is Nothing Then Continue For
            If m.DeclaringType Is GetType(Application) AndAlso m.Name = "RunLoop" Then
                If nLoops = 0 AndAlso lProgram Then Return False
                nLoops += 1
            ElseIf m.DeclaringType.Assembly Is GetType(FrmMain).Assembly Then
                lProgram = True
            End If
        Next
        Return nLoops = Application.OpenForms.Cast(Of Form).Count(Function(f) f.Visible AndAlso f.Modal)
    End Function

    ''' <summary>Lets the forms run until the condition holds.</summary>
    Public Sub Pump(ByVal until As Func(Of Boolean), Optional ByVal seconds As Integer = 60)
        Dim limit As Date = Now.AddSeconds(seconds)
        While Not until() And Now < limit
            Application.DoEvents()
            Thread.Sleep(20)
        End While
        Assert.True(until(), "Timed out waiting for the forms")
    End Sub

    ''' <summary>A fresh folder under the temporary folder, ending in "\" as the program's paths do.</summary>
    Public Function NewFolder() As String
        Dim cDir As String = IO.Path.Combine(IO.Path.GetTempPath(), "alroria-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(cDir)
        Return cDir & "\"
    End Function

    ''' <summary>
    ''' Opens a copy of one of the data files made by the build (Repair, SAMPLE) as the program does
    ''' after its login, logged in as ADMINSYS.
    ''' </summary>
    Public Sub OpenData(Optional ByVal cFile As String = "Repair.VDB5")
        If SysVar.iFileOpen Then CloseData()
        SysVar.iDataFilePath = NewFolder()
        SysVar.iDataFileName = cFile
        IO.File.Copy(IO.Path.Combine(Application.StartupPath, cFile), SysVar.iDataFilePath & cFile)
        Assert.True(DBFOpen.OpenAllDbf())
        SysVar.TConn = DBFOpen.ReturnConn(SysVar.TConn, "R")
        SysVar.iUserId = "ADMINSYS"
        SysVar.iUserRight = StrDup(13, "W")
        SysVar.dPostDate = Today
        SysFunc.LoadDefaults()
    End Sub

    Public Sub CloseData()
        DBFOpen.CloseAllFiles()
        SysVar.TConn.Close()
    End Sub

    Public Sub WritePath(ByVal cPath As String, ByVal cFile As String)
        FileOpen(1, SysFunc.ReturnUserDataPath() & "PATH.TXT", OpenMode.Output)
        Write(1, cPath)
        Write(1, cFile)
        FileClose(1)
    End Sub

    Public Sub LogIn(Optional ByVal cPassword As String = "ADMINSYS")
        Answer(Of Login)(Sub(f)
                                f.txtUserId.Text = "adminsys"
                                f.txtPassword.Text = cPassword
                                f.btnLogin.PerformClick()
                            End Sub)
    End Sub

    ''' <summary>Starts the program on the last file used (PATH.TXT) and logs in.</summary>
    Public Function StartOn(ByVal cFile As String) As FrmMain
        Dim cDir As String = NewFolder()
        IO.File.Copy(IO.Path.Combine(Application.StartupPath, cFile), cDir & cFile)
        WritePath(cDir, cFile)
        Answer(Of SelVdb)(Sub(f) f.btnNext.PerformClick())
        LogIn()
        Dim m As New FrmMain
        m.Show()
        Pump(Function() SysVar.iLoginSuccess And m.StatBarPan2.Text.Contains("ADMINSYS"))
        Return m
    End Function

    Public Sub ExitProgram(ByVal m As FrmMain)
        AnswerBox("Yes")
        m.mnuFileExit.PerformClick()
        Pump(Function() Not SysVar.iFileOpen)
    End Sub

End Module
