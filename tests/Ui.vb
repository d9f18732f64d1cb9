Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the tests' code on one UI thread with a message loop, as the program runs, and closes the
''' modal windows (ShowDialog, MessageBox) that the code opens meanwhile.
''' </summary>
Friend Module Ui
    Private host As Form
    Private uiThread As Thread
    Private ReadOnly Hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    ''' <summary>The program's default form instances, which belong to the UI thread.</summary>
    ReadOnly Property Forms As トランプゲーム.My.MyProject.MyForms
        Get
            Return トランプゲーム.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>
    ''' Runs action on the UI thread after closing every window that an earlier test left open.
    ''' Each modal window that opens meanwhile goes to answer, which must close it (by default it
    ''' is closed); they are returned in the order they opened.
    ''' </summary>
    Function Run(action As Action, Optional answer As Action(Of Form) = Nothing) As List(Of Form)
        If host Is Nothing Then
            ' GDI+ (libgdiplus) opens and closes a display of its own to read the dpi when it starts,
            ' and Xvfb can drop a connection that comes right after another one closes; then WinForms
            ' cannot open its display. So GDI+ starts first without a display, and takes 96 dpi.
            Dim display = Environment.GetEnvironmentVariable("DISPLAY")
            Environment.SetEnvironmentVariable("DISPLAY", Nothing)
            Using New Bitmap(1, 1)
            End Using
            Environment.SetEnvironmentVariable("DISPLAY", display)
            Dim ready As New ManualResetEvent(False)
            uiThread = New Thread(Sub()
                                      host = New Form()
                                      Dim handle = host.Handle
                                      ready.Set()
                                      Application.Run()
                                  End Sub)
            uiThread.SetApartmentState(ApartmentState.STA)
            uiThread.IsBackground = True
            uiThread.Start()
            ready.WaitOne()
        End If
        Dim modals As New List(Of Form)
        Dim failure As ExceptionDispatchInfo = Nothing
        host.Invoke(Sub()
                        CloseWindows()
                        Dim timer As New Windows.Forms.Timer With {.Interval = 50}
                        AddHandler timer.Tick, Sub()
                                                   For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal AndAlso Not modals.Contains(x)).ToList()
                                                       modals.Add(f)
                                                       If answer Is Nothing Then f.Close() Else answer(f)
                                                   Next
                                               End Sub
                        timer.Start()
                        Try
                            action()
                        Catch ex As Exception
                            failure = ExceptionDispatchInfo.Capture(ex)
                        Finally
                            timer.Dispose()
                        End Try
                    End Sub)
        If failure IsNot Nothing Then failure.Throw()
        Return modals
    End Function

    ''' <summary>
    ''' Closes every window, the hidden host too, and ends the UI thread's message loop, so that the
    ''' test host does not have to shut down with a live Windows Forms thread.
    ''' </summary>
    Sub Finish()
        If host Is Nothing Then Return
        host.Invoke(Sub()
                        CloseWindows()
                        host.Dispose()
                        Application.ExitThread()
                    End Sub)
        uiThread.Join()
        host = Nothing
    End Sub

    ''' <summary>Closes every open window but the hidden host; runs on the UI thread.</summary>
    Private Sub CloseWindows()
        For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x IsNot host).ToList()
            f.Close()
        Next
    End Sub

    ''' <summary>The message of a MessageBox, which Mono shows as a form of its own.</summary>
    Function Message(box As Form) As String
        Return box.GetType().GetField("msgbox_text", Hidden).GetValue(box)
    End Function

    ''' <summary>Lets the UI thread run its timers until done() holds, for at most ten seconds.</summary>
    Sub WaitUntil(done As Func(Of Boolean))
        Dim clock = Diagnostics.Stopwatch.StartNew()
        Do Until done() OrElse clock.Elapsed.TotalSeconds > 10
            Application.DoEvents()
            Thread.Sleep(5)
        Loop
    End Sub

    ''' <summary>The default instance of the form with this name.</summary>
    Function Game(name As String) As Form
        Return CallByName(Forms, name, CallType.Get)
    End Function

    ''' <summary>Clicks the button with this name on form.</summary>
    Sub Click(form As Form, name As String)
        Dim button As Object = form.Controls.Find(name, True)(0)
        button.PerformClick()
    End Sub

    ''' <summary>Types text into the answer box of form key by key, through the box's key filter.</summary>
    Sub Type(form As Form, text As String)
        Dim box = form.Controls("TextBox1")
        For Each c In text
            Dim e As New KeyPressEventArgs(c)
            GetType(Control).GetMethod("OnKeyPress", Hidden).Invoke(box, {e})
            If Not e.Handled Then box.Text &= c
        Next
    End Sub

    ''' <summary>Presses a key (Enter, Esc, F1 to F4) in the answer box of form.</summary>
    Sub Press(form As Form, key As Keys)
        GetType(Control).GetMethod("OnPreviewKeyDown", Hidden).Invoke(form.Controls("TextBox1"), {New PreviewKeyDownEventArgs(key)})
    End Sub

    ''' <summary>Makes game deal these values from its rnd first, so a test knows the cards.</summary>
    Sub Deal(game As Form, ParamArray values As Integer())
        game.GetType().GetField("rnd", Hidden).SetValue(game, New Deck(values))
    End Sub

    Private Class Deck
        Inherits Random
        Private ReadOnly values As Queue(Of Integer)

        Sub New(values As Integer())
            Me.values = New Queue(Of Integer)(values)
        End Sub

        Public Overrides Function [Next](minValue As Integer, maxValue As Integer) As Integer
            If values.Count > 0 Then Return values.Dequeue()
            Return MyBase.Next(minValue, maxValue)
        End Function
    End Class
End Module

''' <summary>
''' The one collection of every test class. xunit disposes its fixture once, when all the tests
''' are done, and that ends the UI thread.
''' </summary>
<CollectionDefinition("Ui")>
Public Class UiCollection
    Implements ICollectionFixture(Of UiCollection), IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        Finish()
    End Sub
End Class
