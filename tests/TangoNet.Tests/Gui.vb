Imports System.Reflection
Imports System.Threading

''' <summary>
''' Runs the program's forms on one UI thread, as the program does, and answers their message
''' boxes: each is recorded as "caption:text" and answered with the next queued answer, else with
''' its first button. A file dialog is recorded by its title and cancelled.
''' </summary>
Public Module Gui

    Public ReadOnly Shown As New List(Of String)
    Public ReadOnly Answers As New Queue(Of DialogResult)
    Private Anchor As Control
    ''' <summary>
    ''' The licence parts as a new process holds them, before any start decodes them.
    ''' </summary>
    Private ReadOnly Parts As String() = {TangoNet.PassS, TangoNet.PassY, TangoNet.PassM}

    Private Sub Begin()
        If Anchor IsNot Nothing Then Return
        Dim Ready As New ManualResetEvent(False)
        Dim UiThread As New Thread(
            Sub()
                Anchor = New Control()
                Dim Handle = Anchor.Handle
                Dim Clock As New System.Windows.Forms.Timer With {.Interval = 30}
                AddHandler Clock.Tick, AddressOf Answer
                Clock.Start()
                Ready.Set()
                Application.Run()
            End Sub)
        UiThread.SetApartmentState(ApartmentState.STA)
        UiThread.IsBackground = True
        UiThread.Start()
        Ready.WaitOne()
    End Sub

    ''' <summary>
    ''' Runs Action on the UI thread and waits for it, message boxes answered on the way.
    ''' </summary>
    Public Sub Run(ByVal Action As Action)
        Begin()
        Anchor.Invoke(Action)
    End Sub

    ''' <summary>
    ''' The program's main window, its default instance; touch it only inside Run.
    ''' </summary>
    Public ReadOnly Property Main As TangoNet.tangoetcForm
        Get
            Return TangoNet.My.MyProject.Forms.tangoetcForm
        End Get
    End Property

    ''' <summary>
    ''' The folder of settings and dictionaries, ~/単語etcNet.
    ''' </summary>
    Public ReadOnly Property Folder As String
        Get
            Return Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "/単語etcNet"
        End Get
    End Property

    ''' <summary>
    ''' Starts the program as My.Application does, showing the main window; Fresh starts it as a
    ''' new user would, with no settings or dictionaries. The settings array and the licence parts
    ''' start as in a new process.
    ''' </summary>
    Public Sub Start(Optional ByVal Fresh As Boolean = False)
        If Fresh AndAlso Directory.Exists(Folder) Then Directory.Delete(Folder, True)
        Array.Clear(TangoNet.KankyoSettei, 0, TangoNet.KankyoSettei.Length)
        TangoNet.PassS = Parts(0)
        TangoNet.PassY = Parts(1)
        TangoNet.PassM = Parts(2)
        Shown.Clear()
        Answers.Clear()
        Run(Sub() Main.Show())
    End Sub

    ''' <summary>
    ''' Closes the main window as 終了 does, and any window a test left open.
    ''' </summary>
    Public Sub Quit()
        Run(Sub()
                Main.Close()
                For Each Left As Form In Application.OpenForms.Cast(Of Form).ToList()
                    Left.Close()
                Next
            End Sub)
    End Sub

    ''' <summary>
    ''' A click of the given mouse button on Target, raised through its own OnMouseUp.
    ''' </summary>
    Public Sub MouseUp(ByVal Target As Object, ByVal Button As MouseButtons)
        Target.GetType().GetMethod("OnMouseUp", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Target, {New MouseEventArgs(Button, 1, 5, 5, 0)})
    End Sub

    Private Sub Answer(ByVal sender As Object, ByVal e As EventArgs)
        Const Hidden = BindingFlags.NonPublic Or BindingFlags.Instance
        For Each Box As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Box.GetType().Name = "MessageBoxForm" AndAlso Box.Visible Then
                Shown.Add(Box.Text & ":" & Box.GetType().GetField("msgbox_text", Hidden).GetValue(Box))
                If Answers.Count > 0 Then
                    Box.GetType().GetMethod(Answers.Dequeue().ToString() & "Click", Hidden).Invoke(Box, {Box, EventArgs.Empty})
                Else
                    CType(Box.GetType().GetField("buttons", Hidden).GetValue(Box), Button())(0).PerformClick()
                End If
            ElseIf Box.GetType().Name = "DialogForm" AndAlso Box.Visible Then
                Shown.Add(Box.Text)
                Box.DialogResult = DialogResult.Cancel
            End If
        Next
    End Sub

End Module

''' <summary>
''' Each test starts the program as a new user would and closes it afterwards.
''' </summary>
Public MustInherit Class ProgramTest
    Implements IDisposable

    Protected Sub New()
        Gui.Start(Fresh:=True)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Gui.Quit()
    End Sub
End Class
