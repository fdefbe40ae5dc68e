Imports System.IO
Imports System.Reflection
Imports System.Threading

''' <summary>
''' MerlinStart started as its Main starts it, on a thread of its own. Run hands an action to
''' the program's thread and returns what was printed meanwhile.
''' </summary>
Public Class RunningProgram
    Implements IDisposable

    Private ReadOnly originalOutput As TextWriter = Console.Out
    Private ReadOnly originalError As TextWriter = Console.Error
    Private ReadOnly output As New ThreadWriter(originalOutput)
    Private ReadOnly errors As New ThreadWriter(originalError)
    Private ReadOnly main As Thread
    Public ReadOnly Form1 As MerlinStart.Form1
    Public ReadOnly Merlin As AgentControl.Character

    Public Sub New()
        Console.SetOut(output)
        Console.SetError(errors)
        ' Idle comes on the program's thread once Form1_Load is over and the message loop runs.
        Dim ready As New ManualResetEvent(False)
        Dim found As MerlinStart.Form1 = Nothing
        Dim idle As EventHandler = Sub()
                                       If Thread.CurrentThread Is main Then
                                           found = Application.OpenForms.Cast(Of Form).OfType(Of MerlinStart.Form1).First(Function(f) Not f.InvokeRequired)
                                           ready.Set()
                                       End If
                                   End Sub
        main = New Thread(Sub() GetType(MerlinStart.Form1).Assembly.EntryPoint.Invoke(Nothing, {New String() {}}))
        main.IsBackground = True
        output.Owner = main
        errors.Owner = main
        AddHandler Application.Idle, idle
        main.Start()
        ready.WaitOne()
        RemoveHandler Application.Idle, idle
        Form1 = found
        Merlin = Run(Function() CType(Control("AxAgent1"), AxAgentObjects.AxAgent).Characters.Character("Merlin"))
    End Sub

    Public Function Control(name As String) As Control
        Return Form1.Controls(name)
    End Function

    ''' <summary>An open form of the program, by name or title; Nothing when it is not open.</summary>
    Public Function Form(name As String) As Form
        Return Run(Function() Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) (f.Name = name OrElse f.Text = name) AndAlso Not f.InvokeRequired))
    End Function

    Public Function MenuItem(menu As String, Optional item As String = Nothing) As ToolStripMenuItem
        Return Run(Function()
                       Dim top = Form1.MainMenuStrip.Items.Cast(Of ToolStripMenuItem).First(Function(i) i.Text = menu)
                       Return If(item Is Nothing, top, top.DropDownItems.Cast(Of ToolStripMenuItem).First(Function(i) i.Text = item))
                   End Function)
    End Function

    ''' <summary>Gives the box the focus, with its text selected, once its form is active.</summary>
    Public Sub Focus(box As TextBox)
        Dim window = Run(Function() box.FindForm())
        Run(Sub() window.Activate())
        Do Until Run(Function() Windows.Forms.Form.ActiveForm Is window)
            Thread.Sleep(50)
        Loop
        Run(Sub()
                box.Focus()
                box.SelectAll()
            End Sub)
    End Sub

    Public Function Run(Of T)(action As Func(Of T)) As T
        Return CType(Form1.Invoke(action), T)
    End Function

    ''' <summary>Runs the action on the program's thread; returns what it printed.</summary>
    Public Function Run(action As Action) As String
        Dim before = output.ToString().Length
        Form1.Invoke(action)
        Return output.ToString().Substring(before)
    End Function

    ''' <summary>Raises an event as user input or a timer does, by its On method.</summary>
    Public Function Raise(target As Object, method As String, e As EventArgs) As String
        Return Run(Sub() target.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {e.GetType()}, Nothing).Invoke(target, {e}))
    End Function

    ''' <summary>Lets the program's thread handle the input that SendKeys queued.</summary>
    Public Sub Settle()
        For i = 1 To 5
            Thread.Sleep(100)
            Run(Sub() Application.DoEvents())
        Next
    End Sub

    ''' <summary>All that the program printed since it started.</summary>
    Public ReadOnly Property Printed As String
        Get
            Return output.ToString()
        End Get
    End Property

    Public ReadOnly Property ErrorOutput As String
        Get
            Return errors.ToString()
        End Get
    End Property

    Public Function Command(name As String) As String
        Return Run(Sub() Merlin.RaiseCommand(name))
    End Function

    Public Function Ended() As Boolean
        Return main.Join(5000)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not Form1.IsDisposed Then Run(Sub() Application.Exit())
        Console.SetOut(originalOutput)
        Console.SetError(originalError)
    End Sub

    ''' <summary>Keeps what the program's thread prints; the rest goes on to the console.</summary>
    Private Class ThreadWriter
        Inherits StringWriter

        Private ReadOnly console As TextWriter
        Public Owner As Thread

        Public Sub New(console As TextWriter)
            Me.console = console
        End Sub

        Public Overrides Sub Write(value As Char)
            If Thread.CurrentThread Is Owner Then MyBase.Write(value) Else console.Write(value)
        End Sub

        Public Overrides Sub Write(value As String)
            If Thread.CurrentThread Is Owner Then MyBase.Write(value) Else console.Write(value)
        End Sub

        Public Overrides Sub Write(buffer As Char(), index As Integer, count As Integer)
            If Thread.CurrentThread Is Owner Then MyBase.Write(buffer, index, count) Else console.Write(buffer, index, count)
        End Sub
    End Class
End Class
