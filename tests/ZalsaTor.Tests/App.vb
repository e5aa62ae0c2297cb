Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
<Assembly: TestCollectionOrderer("ZalsaTor.Tests.RunOrder", "ZalsaTor.Tests")>

''' <summary>
''' Starts the program as ZalsaTor.exe does (My.MyApplication.Main) on its own thread, in a working
''' folder prepared as the README's start command prepares run/, and runs test code on that thread.
''' Message boxes are answered from a timer and their texts kept in Messages.
''' </summary>
Public Module App

    Public ReadOnly Folder As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "work")
    Public ReadOnly Messages As New List(Of String)
    Public Answer As DialogResult = DialogResult.OK
    ''' <summary>When set, the next file or folder dialog is closed on this path instead.</summary>
    Public DialogPath As String
    ''' <summary>When set, answers the next other modal window (a LogIn, say) and is cleared.</summary>
    Public Modal As Action(Of Form)
    Public Main As ZalsaTor.MDIForm1
    Private uiThread As Thread
    Private ReadOnly answered As New HashSet(Of Form)

    Public ReadOnly Property RepoRoot As String
        Get
            Dim d As String = AppDomain.CurrentDomain.BaseDirectory
            Do Until Directory.Exists(Path.Combine(d, "ZalsaTor"))
                d = Path.GetDirectoryName(d)
            Loop
            Return d
        End Get
    End Property

    ''' <summary>The name under which the program finds C:\BradeRo\... in the working folder.</summary>
    Public Function P(ByVal windowsPath As String) As String
        Return Path.Combine(Folder, windowsPath)
    End Function

    Private Sub Prepare()
        If Directory.Exists(Folder) Then Directory.Delete(Folder, True)
        Directory.CreateDirectory(Folder)
        Dim help As String = Path.Combine(RepoRoot, "ZalsaTor", "Help")
        For Each f As String In Directory.GetFiles(help, "*", SearchOption.AllDirectories)
            Dim rel As String = f.Substring(help.Length + 1).Replace("/", "\")
            File.Copy(f, P("C:\BradeRo\Help\" & rel))
        Next
        Directory.CreateDirectory(P("C:\BradeRo\Temp\"))
        Directory.CreateDirectory(P("C:\BradeRo\FaultyFiles\"))
        Directory.SetCurrentDirectory(Folder)
    End Sub

    Public Sub Start()
        If uiThread IsNot Nothing AndAlso uiThread.IsAlive Then Exit Sub
        If uiThread Is Nothing Then Prepare()
        Dim before As ZalsaTor.MDIForm1 = Main
        Main = Nothing
        uiThread = New Thread(Sub() ZalsaTor.My.MyApplication.Main(New String() {}))
        uiThread.SetApartmentState(ApartmentState.STA)
        uiThread.Start()
        Dim until As Date = Now.AddSeconds(60)
        Do While Main Is Nothing AndAlso Now < until
            Thread.Sleep(100)
            Main = Application.OpenForms.OfType(Of ZalsaTor.MDIForm1).FirstOrDefault(Function(f) f IsNot before AndAlso f.IsHandleCreated AndAlso f.Visible)
        Loop
        Assert.NotNull(Main)
        ' Load ends by showing the identifier and giving back the default cursor.
        Do Until CBool(Main.Invoke(New Func(Of Boolean)(Function() Main.UxWellIdButton.Text <> "" AndAlso Main.Cursor Is Cursors.Default)))
            Thread.Sleep(50)
        Loop
        Main.Invoke(New Action(AddressOf StartAnswering))
    End Sub

    Public Function Ended(ByVal seconds As Integer) As Boolean
        Return uiThread.Join(seconds * 1000)
    End Function

    Private Sub StartAnswering()
        Dim t As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler t.Tick, AddressOf AnswerBoxes
        t.Start()
    End Sub

    Private Sub AnswerBoxes(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Name = "MessageBoxForm" Then
                If f.Visible AndAlso answered.Add(f) Then
                    Dim text As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                    Messages.Add(CStr(text.GetValue(f)))
                    ' Closed on the thread that shows it.
                    Dim result As DialogResult = Answer
                    f.BeginInvoke(New Action(Sub() f.DialogResult = result))
                End If
            ElseIf f.GetType().Name = "DialogForm" AndAlso f.Visible Then
                ' A folder or file dialog takes DialogPath, or the path it was opened on. Mono takes a
                ' file dialog closed by any other way than its Open button for Cancel, unless told not to.
                Dim owner As Object = f.GetType().GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
                Dim open As Button = Buttons(f).FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Open" Or b.Text.Replace("&", "") = "Save")
                If DialogPath IsNot Nothing AndAlso TypeOf owner Is FolderBrowserDialog Then
                    owner.SelectedPath = DialogPath
                ElseIf DialogPath IsNot Nothing Then
                    owner.FileName = DialogPath
                    GetType(FileDialog).GetField("disable_form_closed_event", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(owner, True)
                    open = Nothing
                End If
                DialogPath = Nothing
                If open Is Nothing Then f.DialogResult = DialogResult.OK Else open.PerformClick()
            ElseIf Modal IsNot Nothing AndAlso f.Modal AndAlso f.Visible Then
                Dim act As Action(Of Form) = Modal
                Modal = Nothing
                act(f)
            End If
        Next
    End Sub

    Private Function Buttons(ByVal c As Control) As IEnumerable(Of Button)
        Return c.Controls.OfType(Of Button)().Concat(c.Controls.Cast(Of Control).SelectMany(AddressOf Buttons))
    End Function

    ''' <summary>Runs the action on the program's thread and hands back what it throws.</summary>
    Public Sub Ui(ByVal action As Action)
        Start()
        Dim err As Exception = Nothing
        Main.Invoke(New Action(Sub()
                                   Try
                                       action()
                                   Catch ex As Exception
                                       err = ex
                                   End Try
                               End Sub))
        If err IsNot Nothing Then ExceptionDispatchInfo.Capture(err).Throw()
    End Sub

    Public Function Ui(Of T)(ByVal f As Func(Of T)) As T
        Dim result As T
        Ui(Sub() result = f())
        Return result
    End Function

End Module

''' <summary>
''' The start test first and the exit test last: every test shares one running program.
''' </summary>
Public Class RunOrder
    Implements ITestCollectionOrderer

    Public Function OrderTestCollections(ByVal testCollections As IEnumerable(Of Abstractions.ITestCollection)) As IEnumerable(Of Abstractions.ITestCollection) Implements ITestCollectionOrderer.OrderTestCollections
        Return testCollections.OrderBy(Function(c) If(c.DisplayName.EndsWith(".StartTests"), 0, If(c.DisplayName.EndsWith(".ExitTests"), 2, 1)))
    End Function

End Class
