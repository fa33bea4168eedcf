Imports System.Threading

''' <summary>
''' Runs the program's form on one long-lived UI thread (the form's single-instance mutex and
''' the window messages stay on that thread), each test in a fresh current folder holding
''' rtf.txt and, when asked, a stand folder copied from stubs/mcHID/stand.
''' </summary>
Public Module FormHost

    Private Host As Control
    Private ReadOnly Gate As New Object

    ' Runs action on the UI thread and rethrows what it threw.
    Public Sub OnUi(ByVal action As Action)
        SyncLock Gate
            If Host Is Nothing Then
                Dim ready As New ManualResetEvent(False)
                Dim t As New Thread(Sub()
                                        Host = New Control()
                                        Host.CreateControl()
                                        ready.Set()
                                        Application.Run()
                                    End Sub)
                t.SetApartmentState(ApartmentState.STA)
                t.IsBackground = True
                t.Start()
                ready.WaitOne()
            End If
        End SyncLock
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

End Module
