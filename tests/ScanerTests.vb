Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

Public Class ScanerTests
    Implements IDisposable

    Private Const Eicar As String = "X5O!P%@AP[4\PZX54(P^)7CC)7}$EICAR-STANDARD-ANTIVIRUS-TEST-FILE!$H+H*"
    Private ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly Scaner As Form

    Public Sub New()
        Directory.CreateDirectory(Folder)
        'As .NET does under a debugger: a control touched from another thread than its window's throws
        Control.CheckForIllegalCrossThreadCalls = True
        Environment.SetEnvironmentVariable("XDG_DESKTOP_DIR", Folder)
        Dim app As Object = Activator.CreateInstance(GetType(BacillusFileSearcher.Scaner).Assembly.GetType("BacillusFileSearcher.My.MyApplication"), True)
        app.GetType().GetMethod("OnCreateMainForm", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(app, Nothing)
        Scaner = app.GetType().GetProperty("MainForm", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(app)
        Scaner.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Scaner.Close()
        Directory.Delete(Folder, True)
    End Sub

    'Clicks a button of the window and answers each dialog it opens with OK, or with Cancel; returns the type names of the dialogs
    Private Function Click(name As String, ok As Boolean) As List(Of String)
        Dim shown As New List(Of String)
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   Dim f As Form = Application.OpenForms(Application.OpenForms.Count - 1)
                                   If f IsNot Scaner Then
                                       shown.Add(f.GetType().Name)
                                       If ok Then f.AcceptButton.PerformClick() Else f.CancelButton.PerformClick()
                                   End If
                               End Sub
        timer.Start()
        CType(Scaner.Controls(name), Button).PerformClick()
        timer.Dispose()
        Return shown
    End Function

    'Searches from the window a folder with two EICAR test files, one in a subfolder, and a clean file; returns the EICAR paths
    Private Function Search() As String()
        Dim found As String() = {Path.Combine(Folder, "eicar.com"), Path.Combine(Folder, "sub", "eicar.txt")}
        Directory.CreateDirectory(Path.Combine(Folder, "sub"))
        For Each name As String In found
            File.WriteAllText(name, Eicar)
        Next
        File.WriteAllText(Path.Combine(Folder, "clean.txt"), Eicar & " ")
        Click("ButtonSearch", True)
        'While the search runs, its button opens no second one
        Assert.Empty(Click("ButtonSearch", False))
        Dim deadline As Date = Date.Now.AddSeconds(30)
        Do Until Scaner.Controls("LabelSearch").Text = "Процесс завершен!" OrElse Date.Now > deadline
            Application.DoEvents()
        Loop
        Return found
    End Function

    Private Function Listed() As String()
        Return CType(Scaner.Controls("ListBoxSearch"), ListBox).Items.Cast(Of String).ToArray()
    End Function

    <Fact>
    Public Sub StartThenSearchListsTheFilesWhoseHashIsInTheBase()
        'A file that another holds open with no sharing can't be read, and is passed over
        Using locked As New FileStream(Path.Combine(Folder, "locked.txt"), FileMode.Create, FileAccess.Write, FileShare.None)
            Dim found As String() = Search()
            Assert.Equal("Процесс завершен!", Scaner.Controls("LabelSearch").Text)
            Assert.Equal(found.OrderBy(Function(name) name), Listed().OrderBy(Function(name) name))
        End Using
    End Sub

    <Fact>
    Public Sub SaveWritesTheListToMalwareFilesLog()
        Dim found As String() = Search()
        Assert.Equal({"DialogForm"}, Click("ButtonLog", True))
        Assert.Equal(found.OrderBy(Function(name) name), File.ReadAllLines(Path.Combine(Folder, "MalwareFilesLog.txt")).OrderBy(Function(name) name))
    End Sub

    <Fact>
    Public Sub CancelOnTheSearchDialogClearsTheListAndStartsNoSearch()
        CType(Scaner.Controls("ListBoxSearch"), ListBox).Items.Add("earlier result")
        Assert.Equal({"DialogForm"}, Click("ButtonSearch", False))
        Assert.Empty(Listed())
        Assert.Equal("Пожалуйста, нажмите ""Поиск""!", Scaner.Controls("LabelSearch").Text)
    End Sub

    <Fact>
    Public Sub SaveThatCannotBeWrittenShowsTheErrorAndGoesOn()
        Directory.CreateDirectory(Path.Combine(Folder, "MalwareFilesLog.txt"))
        Assert.Equal({"DialogForm", "MessageBoxForm"}, Click("ButtonLog", True))
        Assert.True(Scaner.Visible)
    End Sub
End Class
