Imports System.Threading

' All tests share one UI thread, one stand, the current folder and GARVEVEL_STAND: one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's form on one long-lived UI thread (the form's single-instance mutex and
''' the window messages stay on that thread), each test in a fresh current folder holding
''' rtf.txt and, when asked, a stand folder copied from stubs/mcHID/stand.
''' </summary>
Public Module FormHost

    Private Host As Control
    Private HostFailure As Exception
    Private ReadOnly Gate As New Object

    ' Runs action on the UI thread and rethrows what it threw.
    Public Sub OnUi(ByVal action As Action)
        SyncLock Gate
            If Host Is Nothing Then
                Dim ready As New ManualResetEvent(False)
                Dim t As New Thread(Sub()
                                        Try
                                            Dim created As New Control()
                                            created.CreateControl()
                                            Host = created
                                        Catch ex As Exception
                                            ' e.g. the X server dropped the display connection
                                            HostFailure = ex
                                        End Try
                                        ready.Set()
                                        If Host IsNot Nothing Then Application.Run()
                                    End Sub)
                t.SetApartmentState(ApartmentState.STA)
                t.IsBackground = True
                t.Start()
                ready.WaitOne()
            End If
        End SyncLock
        If Host Is Nothing Then Throw New Exception("No UI thread: " & HostFailure.ToString(), HostFailure)
        Dim failure As Exception = Nothing
        Host.Invoke(New Action(Sub()
                                   Try
                                       action()
                                   Catch ex As Exception
                                       failure = ex
                                   End Try
                               End Sub))
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ' Pumps the window's messages until condition holds; False after the time is up.
    Public Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Double = 10) As Boolean
        Dim deadline As DateTime = DateTime.Now.AddSeconds(seconds)
        Do
            Application.DoEvents()
            If condition() Then Return True
            Thread.Sleep(10)
        Loop While DateTime.Now < deadline
        Return False
    End Function

    ' A new working folder as the current folder, with rtf.txt; with a stand, its folder is
    ' <work>/stand and GARVEVEL_STAND points at it. Returns the working folder.
    Public Function NewWorkFolder(ByVal withStand As Boolean) As String
        Dim work As String = Path.Combine(Path.GetTempPath(), "garvevel_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(work)
        Dim bin As String = AppDomain.CurrentDomain.BaseDirectory
        File.Copy(Path.Combine(bin, "rtf.txt"), Path.Combine(work, "rtf.txt"))
        Dim stand As String = Path.Combine(work, "stand")
        If withStand Then
            Directory.CreateDirectory(stand)
            For Each f As String In Directory.GetFiles(Path.Combine(RepoRoot(), "stubs", "mcHID", "stand"))
                File.Copy(f, Path.Combine(stand, Path.GetFileName(f)))
            Next
        End If
        Environment.SetEnvironmentVariable("GARVEVEL_STAND", stand)
        Directory.SetCurrentDirectory(work)
        Return work
    End Function

    Public Function RepoRoot() As String
        Dim d As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until Directory.Exists(Path.Combine(d, "stubs"))
            d = Path.GetDirectoryName(d.TrimEnd(Path.DirectorySeparatorChar))
        Loop
        Return d
    End Function

    ' Opens the program's window as its start does, in a new working folder.
    Public Function OpenForm(ByVal withStand As Boolean) As RALNOLIN.GARVEVEL_APP
        NewWorkFolder(withStand)
        Dim form As New RALNOLIN.GARVEVEL_APP()
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ' The form's private fields, as its own subs see them.
    Public Function GetField(ByVal form As Object, ByVal name As String) As Object
        Return form.GetType().GetField(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).GetValue(form)
    End Function

    ' Clicks the button as the user does and answers each modal box that opens, as Answering does.
    Public Sub ClickAnswering(ByVal button As Button, ByVal ParamArray answers As String())
        Answering(AddressOf button.PerformClick, answers)
    End Sub

    ' Does what the user does and answers, in turn, each modal box that opens: a file dialog gets
    ' the answer as its file name and its Open/Save button, any other box the button captioned
    ' with the answer. Fails when a box was not answered or an answer was not asked for.
    Public Sub Answering(ByVal userAction As Action, ByVal ParamArray answers As String())
        Dim left As New Queue(Of String)(answers)
        Dim unasked As String = Nothing
        Using tm As New Windows.Forms.Timer With {.Interval = 50}
            AddHandler tm.Tick, Sub()
                                    Dim box = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Modal AndAlso f.Visible)
                                    If box Is Nothing Then Return
                                    If left.Count = 0 Then unasked = box.Text : box.Close() : Return
                                    Dim answer = left.Dequeue()
                                    Dim fileName = box.Controls.OfType(Of ComboBox)().FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                                    If fileName IsNot Nothing Then fileName.Text = answer
                                    box.Controls.OfType(Of Button)().First(Function(b) If(fileName Is Nothing, b.Text = answer, b.Text = "Open" OrElse b.Text = "Save")).PerformClick()
                                End Sub
            tm.Start()
            userAction()
        End Using
        Assert.Null(unasked)
        Assert.Empty(left)
    End Sub

    ' Writes the lines to a new file in the current folder and opens it with the OPEN button.
    Public Sub OpenFile(ByVal openButton As Button, ByVal lines As IEnumerable(Of String))
        Dim name As String = Path.GetFullPath("test_" & Guid.NewGuid().ToString("N") & ".txt")
        File.WriteAllLines(name, lines)
        ClickAnswering(openButton, name)
    End Sub

    ' A short burn on channel A, as the stand saves it.
    Public ReadOnly DemoTest As String() = {"'demo", "CH_Coef;1;1;1;10;", "Info;DEMO_C;1;12;1;",
        "0.00;0;0;0;250;", "0.05;0;0;0;250;", "0.10;0;0;0;251;", "0.15;200;0;0;252;", "0.20;1200;0;0;255;",
        "0.25;2000;0;0;258;", "0.30;1600;0;0;262;", "0.35;1500;0;0;266;", "0.40;1450;0;0;270;",
        "0.45;1400;0;0;273;", "0.50;1200;0;0;276;", "0.55;700;0;0;278;", "0.60;200;0;0;279;",
        "0.65;0;0;0;280;", "0.70;0;0;0;280;", "'END OF DATA"}

    ' The same burn cut off while the motor still pushes: the thrust never falls back to the baseline.
    Public ReadOnly Unended As String() = DemoTest.Select(Function(l) If(l Like "0.[567]*", l.Substring(0, 5) & "1200;0;0;280;", l)).ToArray()

End Module
