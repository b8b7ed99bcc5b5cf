<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The test classes share the files beside the program; after the last one nothing is left there.
''' </summary>
<CollectionDefinition("World")>
Public Class WorldCollection
    Implements ICollectionFixture(Of WorldCleanup)
End Class

Public Class WorldCleanup
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        World.Clear()
    End Sub
End Class

''' <summary>
''' The files a user would have beside MyFilms: Settings.txt, the .db files and a movie folder of
''' made-up films. Each test lays them out and then starts the main window as the program does.
''' </summary>
Public Module World
    Public ReadOnly Property Home As String
        Get
            Return Application.StartupPath
        End Get
    End Property

    Public ReadOnly Property Movies As String
        Get
            Return Path.Combine(Home, "TestMovies")
        End Get
    End Property

    ''' <summary>
    ''' Writes Settings.txt in the order Settings.ButSave_Click writes it.
    ''' </summary>
    Public Sub WriteSettings(Optional ByVal MoviesDir As String = Nothing, Optional ByVal PlayerDir As String = "", Optional ByVal FindAll As String = "FALSE", Optional ByVal Gradient As String = "FALSE", Optional ByVal WordsToCut As String = "dvdrip,xvid,cd1,cd2")
        If MoviesDir Is Nothing Then MoviesDir = Movies
        Dim Lines As String() = {"7", "5", FindAll, "FALSE", MoviesDir, PlayerDir, WordsToCut,
            "1,2,3", "45,45,48", "255,193,37", "255,255,255", "220,220,220", "255,140,0", "255,99,71",
            "154,205,50", "240,240,240", "30,30,30", "90,90,90", Gradient, "1"}
        File.WriteAllText(Path.Combine(Home, "Settings.txt"), String.Join(vbCrLf, Lines))
    End Sub

    ''' <summary>
    ''' Removes every file the program keeps beside itself and everything the tests made there.
    ''' </summary>
    Public Sub Clear()
        For Each Name As String In {"Settings.txt", "MyFilms.db", "Favourits.db", "Viewed.db", "Manual.txt", "Renamed.txt", "Orginal.txt", "poster.jpg"}
            File.Delete(Path.Combine(Home, Name))
        Next
        For Each Name As String In {"TestMovies", "Graphics", "OtherMovies", "Player", "BSPlayer", "Reports", "ExplorerLog"}
            If Directory.Exists(Path.Combine(Home, Name)) Then Directory.Delete(Path.Combine(Home, Name), True)
        Next
    End Sub

    ''' <summary>
    ''' Starts a test from an empty movie folder and the default Settings.txt.
    ''' </summary>
    Public Sub Reset()
        Clear()
        Directory.CreateDirectory(Movies)
        WriteSettings()
    End Sub

    ''' <summary>
    ''' Makes a file under the movie folder holding an AVI header with Frames at byte 48.
    ''' </summary>
    Public Function AddFile(ByVal Name As String, Optional ByVal Frames As Integer = 1000) As String
        Dim FullName As String = Path.Combine(Movies, Name)
        Directory.CreateDirectory(Path.GetDirectoryName(FullName))
        Dim Header(63) As Byte
        Text.Encoding.ASCII.GetBytes("RIFF").CopyTo(Header, 0)
        Text.Encoding.ASCII.GetBytes("AVI ").CopyTo(Header, 8)
        BitConverter.GetBytes(Frames).CopyTo(Header, 48)
        File.WriteAllBytes(FullName, Header)
        Return FullName
    End Function

    ''' <summary>
    ''' Closes the main window of an earlier test and starts a new one, as the program's start does.
    ''' </summary>
    Public Function StartMain() As MyFilms.Main
        MyFilms.My.MyProject.Forms.Main = Nothing
        MyFilms.My.MyProject.Forms.Settings = Nothing
        Dim Window As MyFilms.Main = MyFilms.My.MyProject.Forms.Main
        Window.Show()
        Application.DoEvents()
        Return Window
    End Function

    ''' <summary>
    ''' The film node with this text, or Nothing.
    ''' </summary>
    Public Function FindNode(ByVal Window As MyFilms.Main, ByVal Name As String) As TreeNode
        For Each Node As TreeNode In Window.FilmView.Nodes
            If Node.Text = Name Then Return Node
        Next
        Return Nothing
    End Function
End Module

''' <summary>
''' Writes catalogue rows to MyFilms.db (or another .db), every text column "" unless given.
''' </summary>
Public Module Catalogue
    Public Function Film(ByVal Name As String, ByVal ParamArray Fields() As String) As Dictionary(Of String, String)
        Dim Row As New Dictionary(Of String, String) From {{"FilmName", Name}}
        For i As Integer = 0 To Fields.Length - 2 Step 2
            Row(Fields(i)) = Fields(i + 1)
        Next
        Return Row
    End Function

    Public Sub Save(ByVal FileName As String, ByVal ParamArray Films() As Dictionary(Of String, String))
        Dim Data As New MyFilms.MyFilmsData
        Dim Table As DataTable = Data.FilmsTable
        If FileName = "Favourits.db" Then Table = Data.Favourits
        If FileName = "Viewed.db" Then Table = Data.Viewed
        For Each Values In Films
            Dim Row As DataRow = Table.NewRow
            For Each Column As DataColumn In Table.Columns
                If Column.DataType Is GetType(String) AndAlso Column.ColumnName <> "Auto" Then Row(Column) = ""
            Next
            For Each Pair In Values
                Row(Pair.Key) = Pair.Value
            Next
            Table.Rows.Add(Row)
        Next
        Table.WriteXml(Path.Combine(World.Home, FileName))
    End Sub
End Module

''' <summary>
''' Dialogs opened with ShowDialog and the stand-ins the commands start.
''' </summary>
Public Module Dialogs
    ''' <summary>
    ''' Runs Act once the next modal dialog's loop is running, as a user acting on that dialog.
    ''' </summary>
    Public Sub OnDialog(ByVal Act As Action)
        Dim Ticker As New Timer With {.Interval = 200}
        AddHandler Ticker.Tick, Sub()
                                    Ticker.Stop()
                                    Act()
                                End Sub
        Ticker.Start()
    End Sub

    ''' <summary>
    ''' Runs Act, pressing the button of every message box it shows, and returns how many it showed.
    ''' </summary>
    Public Function Messages(ByVal Act As Action) As Integer
        Dim Shown As Integer = 0
        Dim Ticker As New Timer With {.Interval = 200}
        AddHandler Ticker.Tick, Sub()
                                    For Each Box As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType.Name = "MessageBoxForm").ToList
                                        Shown += 1
                                        Box.Close()
                                    Next
                                End Sub
        Ticker.Start()
        Act()
        Ticker.Stop()
        Return Shown
    End Function

    ''' <summary>
    ''' The repository's folder, found above the test assembly.
    ''' </summary>
    Public Function RepoPath(ByVal ParamArray Parts() As String) As String
        Dim Folder As String = AppDomain.CurrentDomain.BaseDirectory
        While Not Directory.Exists(Path.Combine(Folder, "stubs"))
            Folder = Path.GetDirectoryName(Folder)
        End While
        Return Path.Combine({Folder}.Concat(Parts).ToArray)
    End Function

    ''' <summary>
    ''' Puts the explorer.exe stand-in on PATH with its log in a new folder, and returns the log.
    ''' </summary>
    Public Function ExplorerLog() As String
        Dim LogDir As String = Path.Combine(World.Home, "ExplorerLog")
        If Directory.Exists(LogDir) Then Directory.Delete(LogDir, True)
        Directory.CreateDirectory(LogDir)
        Environment.SetEnvironmentVariable("EXPLORER_LOG_DIR", LogDir)
        Dim Bin As String = RepoPath("stubs", "explorer", "bin")
        If Not Environment.GetEnvironmentVariable("PATH").Contains(Bin) Then Environment.SetEnvironmentVariable("PATH", Bin & Path.PathSeparator & Environment.GetEnvironmentVariable("PATH"))
        Return Path.Combine(LogDir, "explorer.log")
    End Function

    ''' <summary>
    ''' Waits up to ten seconds for a file that a started process writes, and returns its text.
    ''' </summary>
    Public Function WaitForText(ByVal FileName As String, ByVal Expected As String) As String
        Dim Text As String = ""
        For i As Integer = 1 To 100
            If File.Exists(FileName) Then
                Try
                    Text = File.ReadAllText(FileName)
                Catch ex As IOException
                End Try
                If Text.Contains(Expected) Then Exit For
            End If
            Threading.Thread.Sleep(100)
        Next
        Return Text
    End Function
End Module
