Imports System.Diagnostics
Imports System.Reflection
Imports System.Threading

''' <summary>
''' Runs the program's main window as Sub Main does, on a thread of its own, pumps its messages and
''' answers its message boxes. Each test runs its body through Harness.Run.
''' </summary>
Friend Class Harness

    Public Shared ReadOnly ProgramFolder As String = Path.GetDirectoryName(GetType(CALNERIA).Assembly.Location)
    Public Shared ReadOnly ConfigFile As String = Path.Combine(ProgramFolder, "config", "LastSavedConfig.xml")

    ''' <summary>
    ''' "Title: text" of every message box, in the order they came.
    ''' </summary>
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>
    ''' The button to press in each coming message box; when empty, OK, Cancel or No.
    ''' </summary>
    Public ReadOnly Answers As New Queue(Of String)
    ''' <summary>
    ''' The file to pick in each coming open or save dialog; when empty, Cancel.
    ''' </summary>
    Public ReadOnly FileAnswers As New Queue(Of String)
    Public Form As CALNERIA
    Private WithEvents Answerer As New System.Windows.Forms.Timer With {.Interval = 100}

    ''' <summary>
    ''' Runs Body on a single-threaded apartment thread, with no project loaded before it starts.
    ''' </summary>
    Public Shared Sub Run(ByVal Body As Action(Of Harness))
        Dim Failure As Exception = Nothing
        Dim h As Harness = Nothing
        Dim GuiThread As New Thread(Sub()
                                        h = New Harness
                                        Try
                                            Body(h)
                                        Catch ex As Exception
                                            Failure = ex
                                        Finally
                                            h.Finish()
                                        End Try
                                    End Sub)
        If Directory.Exists(Path.GetDirectoryName(ConfigFile)) Then Directory.Delete(Path.GetDirectoryName(ConfigFile), True)
        Environment.CurrentDirectory = ProgramFolder
        GuiThread.IsBackground = True
        GuiThread.SetApartmentState(ApartmentState.STA)
        GuiThread.Start()
        If Not GuiThread.Join(90000) Then Throw New TimeoutException("The window did not finish: " & String.Join(" | ", h.Messages))
        If Failure IsNot Nothing Then Throw New Exception(Failure.Message, Failure)
    End Sub

    ''' <summary>
    ''' Runs Body connected to a controller stand-in of its own, once the user has closed the
    ''' connection message; no send may disconnect.
    ''' </summary>
    Public Shared Sub RunConnected(ByVal Body As Action(Of Harness, StandIn))
        Using Lgc As New StandIn
            Run(Sub(h)
                    h.Start()
                    h.Connect()
                    h.Shown(Of MessageForm).btnOK.PerformClick()
                    Body(h, Lgc)
                    Assert.True(h.Form.Connected, String.Join(" | ", h.Messages))
                End Sub)
        End Using
    End Sub

    Private Sub New()
        Answerer.Start()
    End Sub

    Public Sub Start()
        Form = New CALNERIA
        Form.Show()
        Pump(300)
    End Sub

    Private Sub Finish()
        For Each Open As Form In OpenForms()
            Open.Dispose()
        Next
        Answerer.Stop()
    End Sub

    Public Sub Pump(ByVal Milliseconds As Integer)
        WaitFor(Function() False, Milliseconds)
    End Sub

    ''' <summary>
    ''' Pumps messages until Condition holds or the time is up; tells which came first.
    ''' </summary>
    Public Function WaitFor(ByVal Condition As Func(Of Boolean), Optional ByVal Milliseconds As Integer = 8000) As Boolean
        Dim Clock As Stopwatch = Stopwatch.StartNew
        Do
            Application.DoEvents()
            If Condition() Then Return True
            Thread.Sleep(10)
        Loop While Clock.ElapsedMilliseconds < Milliseconds
        Return False
    End Function

    ''' <summary>
    ''' Types Text into Box and presses Enter there.
    ''' </summary>
    Public Sub Enter(ByVal Box As TextBox, ByVal Text As String)
        Box.Text = Text
        Raise(Box, "OnKeyPress", New KeyPressEventArgs(ChrW(13)))
    End Sub

    Public Sub DoubleClick(ByVal Box As Control)
        Raise(Box, "OnDoubleClick", EventArgs.Empty)
    End Sub

    Private Shared Sub Raise(ByVal Target As Control, ByVal OnEvent As String, ByVal e As EventArgs)
        GetType(Control).GetMethod(OnEvent, Hidden).Invoke(Target, New Object() {e})
    End Sub

    Public Shared Function OpenForms() As List(Of Form)
        Return Application.OpenForms.Cast(Of Form).ToList
    End Function

    Private Const Hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    ''' <summary>
    ''' Picks the next file answer in an open or save dialog, or cancels it when there is none.
    ''' </summary>
    Private Sub AnswerFileDialog(ByVal Box As Form)
        Dim Dialog As Object = Box.GetType.GetField("owner", Hidden).GetValue(Box)
        Dim Field = Function(Name As String) CType(GetType(FileDialog).GetField(Name, Hidden).GetValue(Dialog), Control)
        If FileAnswers.Count = 0 Then
            CType(Field("cancelButton"), Button).PerformClick()
        Else
            Field("fileNameComboBox").Text = FileAnswers.Dequeue
            CType(Field("openSaveButton"), Button).PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Reads a message box's text, then presses the next answer's button.
    ''' </summary>
    Private Sub Answerer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Answerer.Tick
        For Each Box As Form In OpenForms()
            If Box.GetType.Name = "DialogForm" AndAlso Box.Visible Then AnswerFileDialog(Box)
            If Box.GetType.Name <> "MessageBoxForm" OrElse Not Box.Visible Then Continue For
            Dim Text As Object = Box.GetType.GetField("msgbox_text", Hidden).GetValue(Box)
            Messages.Add(Box.Text & ": " & CStr(Text))
            Dim Wanted As New List(Of String) From {"OK", "Cancel", "No"}
            If Answers.Count > 0 Then Wanted.Insert(0, Answers.Dequeue)
            Dim Buttons As List(Of Button) = Box.Controls.OfType(Of Button).ToList
            For Each Name As String In Wanted
                Dim Pressed As Button = Buttons.FirstOrDefault(Function(b) b.Text = Name)
                If Pressed IsNot Nothing Then
                    Pressed.PerformClick()
                    Exit For
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' The first shown form of type T, or Nothing.
    ''' </summary>
    Public Function Shown(Of T As Form)() As T
        Return OpenForms.OfType(Of T).FirstOrDefault(Function(f) f.Visible)
    End Function

    ''' <summary>
    ''' Connects from the Controller menu and waits for the parameters to be read.
    ''' </summary>
    Public Sub Connect()
        Form.Menu_LGC_Connect.PerformClick()
        Assert.True(WaitFor(Function() Shown(Of MessageForm)() IsNot Nothing), String.Join(" | ", Messages))
    End Sub

    Public Function Said(ByVal Part As String) As Boolean
        Return Messages.Any(Function(m) m.Contains(Part))
    End Function

End Class

''' <summary>
''' The controller stand-in, served by socat on the pseudo-terminal COM&lt;port&gt; in the program's
''' folder, as stubs/start.sh serves it. Received holds the commands it took.
''' </summary>
Friend Class StandIn
    Implements IDisposable

    Private ReadOnly Socat As Process
    Private ReadOnly Log As New Text.StringBuilder
    Public ReadOnly Link As String

    Public Sub New(Optional ByVal Port As Integer = 1, Optional ByVal ControlInput As Integer = 1500)
        Link = Path.Combine(Harness.ProgramFolder, "COM" & Port)
        Dim Info As New ProcessStartInfo("socat", String.Format("pty,link={0},raw,echo=0 ""EXEC:mono {1} {2}""", Link, Path.Combine(Harness.ProgramFolder, "LgcStandIn.exe"), ControlInput))
        Info.UseShellExecute = False
        Info.RedirectStandardError = True
        Socat = Process.Start(Info)
        AddHandler Socat.ErrorDataReceived, Sub(s, e)
                                                SyncLock Log
                                                    Log.AppendLine(e.Data)
                                                End SyncLock
                                            End Sub
        Socat.BeginErrorReadLine()
        Dim Clock As Stopwatch = Stopwatch.StartNew
        Do Until File.Exists(Link) OrElse Clock.ElapsedMilliseconds > 5000
            Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>
    ''' The commands taken so far, one a line: the letter, then the value if it has one.
    ''' </summary>
    Public ReadOnly Property Received As List(Of String)
        Get
            SyncLock Log
                Return Log.ToString.Split(New Char() {ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries).Select(Function(l) l.Trim).ToList
            End SyncLock
        End Get
    End Property

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not Socat.HasExited Then Socat.Kill()
        Socat.WaitForExit(5000)
        File.Delete(Link)
    End Sub

End Class
