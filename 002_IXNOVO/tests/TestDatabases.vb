Imports System.IO
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports Mono.Data.Sqlite
Imports Xunit

''' <summary>
''' The program's system as the start command makes it: a system database and a vessel database made from the schema,
''' with one vessel and one user, in a folder of their own, the program's settings (IXNOVO_SQL_DATA and the registry)
''' pointing at them, and the running system (clsZALVINIA) made on them as the main form makes it at the start. All
''' tests share it, one at a time: the program reaches its system through the main form's default instance.
''' </summary>
Public Class TestDatabases
    Implements IDisposable

    Public Const SystemConnectionString As String = "Data Source=localhost;Initial Catalog=IXNOVO;User ID=sa;Password=x"
    Public Const VesselConnectionString As String = "Data Source=localhost;Initial Catalog=VSL001;User ID=sa;Password=x"
    Public ReadOnly Folder As String
    Public ReadOnly System As clsZALVINIA
    Public ReadOnly Vessel As clsVessel
    ''' <summary>The main form's default instance (My.Forms, inside the program), whose system every class of the program
    ''' uses.</summary>
    Public Shared ReadOnly Property Main As frmZALVINIA
        Get
            Dim forms As Object = GetType(frmZALVINIA).Assembly.GetType("IXNOVO.My.MyProject").
                GetProperty("Forms", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing)
            Return CType(forms.frmZALVINIA, frmZALVINIA)
        End Get
    End Property
    ''' <summary>True while a test answers the program's message boxes itself.</summary>
    Public Shared KeepMessageBoxes As Boolean

    Public Sub New()
        Dim watcher As New Threading.Thread(AddressOf CloseMessageBoxes) With {.IsBackground = True}
        watcher.Start()
        Folder = Path.Combine(Path.GetTempPath(), "ixnovo-tests-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Folder)
        Environment.SetEnvironmentVariable("IXNOVO_SQL_DATA", Folder)
        Dim schema As String = File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "schema.sql"))
        Dim paths As String = ""
        For Each name As String In {"Reports", "Documents", "Drawings", "Export", "Import", "Backup", "Layouts", "Temp"}
            Directory.CreateDirectory(Path.Combine(Folder, name))
            paths &= ChrW(&H2021) & name & ChrW(&H2020) & Path.Combine(Folder, name) & "/"
        Next
        Run("IXNOVO", Part(schema, "SYSTEM DATABASE"))
        Run("IXNOVO", "INSERT INTO Vessels (ItemStamp, VesselNo, VesselName, VesselPrefix, VesselIMONo, ConnectionString, VesselDatabase, VesselPaths, " &
            "VesselMailAddress, VoyagerMailAddress, VoyagerMailLogin, VoyagerMailPassword, VoyagerPOP3Server, VoyagerSMTPServer, SynchronizationType) " &
            "VALUES ('V0001', '01', 'Training Vessel', 'VSL001', '1234567', @ConnectionString, 'VSL001', @VesselPaths, " &
            "'vessel@localhost', 'vessel@localhost', 'vessel', 'vessel', 'localhost', 'localhost', 'Mail')",
            "@ConnectionString", VesselConnectionString, "@VesselPaths", paths & ChrW(&H2021))
        Run("IXNOVO", "INSERT INTO Users (ItemStamp, FirstName, LastName, Position, Login, Password, AccessLevel, Verified, Suspended) " &
            "VALUES ('U0001', 'Ship', 'Master', 'Master', 'master', @Password, '9', 1, 0)", "@Password", "master")
        Run("VSL001", Part(schema, "VESSEL DATABASE"))
        Run("VSL001", File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "vessel-start.sql")))
        Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\ConnectionStrings").SetValue("CS_VESSELSDB", SystemConnectionString)
        With Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\ServerSQL")
            .SetValue("ServerName", "localhost") : .SetValue("Login", "sa") : .SetValue("Password", "x") : .SetValue("Vessels", "IXNOVO")
        End With
        ' The web users database on MariaDB, which the test command starts (mariadb-server.sh).
        With Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\ServerMySQL")
            .SetValue("ServerName", "127.0.0.1") : .SetValue("Login", "ixnovo") : .SetValue("Password", "ixnovo") : .SetValue("Users", "vousers")
        End With
        System = Main.ZALVINIA
        Vessel = System.Vessels("V0001")
    End Sub

    ''' <summary>
    ''' Closes each message box the program shows (a test run has nobody to press OK) and writes its text to the error output,
    ''' so that a test fails on what follows instead of waiting.
    ''' </summary>
    Private Shared Sub CloseMessageBoxes()
        Do
            Threading.Thread.Sleep(300)
            If KeepMessageBoxes Then Continue Do
            Try
                For Each box As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType().Name.EndsWith("MessageBoxForm")).ToArray()
                    Dim text As Object = If(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)?.GetValue(box),
                        String.Join(" ", box.Controls.OfType(Of Label).Select(Function(l) l.Text)))
                    Console.Error.WriteLine("Message box: " & box.Text & ": " & CStr(text))
                    box.BeginInvoke(New MethodInvoker(AddressOf box.Close))
                Next
            Catch ex As InvalidOperationException
            End Try
        Loop
    End Sub

    ''' <summary>The schema's part from its marker line to the next.</summary>
    Private Shared Function Part(schema As String, marker As String) As String
        Dim start As Integer = schema.IndexOf(vbLf, schema.IndexOf("-- ==== " & marker)) + 1
        Return schema.Substring(start, schema.IndexOf(vbLf & "-- ==== ", start) - start + 1)
    End Function

    ''' <summary>Runs a statement on one of the databases, opened as the SqlClient stand-in opens it, beside the program's own connections.</summary>
    Friend Sub Run(database As String, sql As String, ParamArray parameters As String())
        Using cn As New SqliteConnection("Data Source=" & Path.Combine(Folder, database & ".sqlite") & ";Version=3;Default Timeout=30;Journal Mode=Wal")
            cn.Open()
            Using cmd As New SqliteCommand(sql, cn)
                For i As Integer = 0 To parameters.Length - 1 Step 2
                    cmd.Parameters.AddWithValue(parameters(i), parameters(i + 1))
                Next
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>A new vessel database of the name given, made from the schema and vessel-start.sql as the Training Vessel's
    ''' is made.</summary>
    Friend Sub NewVesselDatabase(database As String)
        Run(database, Part(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "schema.sql")), "VESSEL DATABASE"))
        Run(database, File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "vessel-start.sql")))
    End Sub

    ''' <summary>Starts one of the repository's server scripts (mail-server.sh, print-server.sh) on this folder, as the start
    ''' command starts it; what it prints, its servers' PIDs.</summary>
    Friend Function StartServers(script As String) As String
        Dim repository As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until File.Exists(Path.Combine(repository, script))
            repository = Path.GetDirectoryName(repository.TrimEnd("/"c))
        Loop
        Dim start As New ProcessStartInfo("bash", """" & Path.Combine(repository, script) & """ """ & Folder & """") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Return Process.Start(start).StandardOutput.ReadToEnd()
    End Function

    ''' <summary>Runs the job, which prints on the printer of print-server.sh, started for it; what the PDF that CUPS-PDF
    ''' writes holds, read as text by CUPS-PDF's own Ghostscript, without white space.</summary>
    Friend Function PrintedText(job As Action) As String
        Dim server As Integer = CInt(StartServers("print-server.sh"))
        Dim printed As String = Path.Combine(Folder, "print"), start As Date = Date.Now, pdf As String = Nothing
        Try
            job()
            ' A restarted server numbers its jobs afresh: the PDF may bear an earlier job's name.
            Assert.True(Threading.SpinWait.SpinUntil(Function()
                                                         pdf = Directory.GetFiles(printed, "*.pdf").FirstOrDefault(Function(f) File.GetLastWriteTime(f) >= start)
                                                         Return pdf IsNot Nothing AndAlso File.ReadAllText(pdf).TrimEnd().EndsWith("%%EOF")
                                                     End Function, 30000))
        Finally
            Process.GetProcessById(server).Kill()
        End Try
        Dim gs As Process = Process.Start(New ProcessStartInfo("gs", "-q -dNOPAUSE -dBATCH -sDEVICE=txtwrite -sOutputFile=- """ & pdf & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Return Solid(gs.StandardOutput.ReadToEnd())
    End Function

    ''' <summary>Whether a server that a test started answers on its port within 10 seconds.</summary>
    Friend Shared Function Answers(host As String, port As Integer) As Boolean
        Return Threading.SpinWait.SpinUntil(Function()
                                                Try
                                                    Using client As New Net.Sockets.TcpClient(host, port)
                                                    End Using
                                                    Return True
                                                Catch ex As Net.Sockets.SocketException
                                                    Return False
                                                End Try
                                            End Function, 10000)
    End Function

    ''' <summary>Presses the default button of each message box the program shows while the action runs.</summary>
    Friend Shared Sub AnswerMessageBoxes(action As Action)
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick, Sub()
                                       For Each box As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType().Name.EndsWith("MessageBoxForm")).ToArray()
                                           CType(box.AcceptButton, Button).PerformClick()
                                       Next
                                   End Sub
            KeepMessageBoxes = True
            timer.Start()
            Try
                action()
            Finally
                KeepMessageBoxes = False
            End Try
        End Using
    End Sub

    ''' <summary>The text without its white space, as a printout and its preview are compared.</summary>
    Friend Shared Function Solid(text As String) As String
        Return String.Concat(text.Where(Function(c) Not Char.IsWhiteSpace(c)))
    End Function

    ''' <summary>Starts the start's window manager (openbox) on the tests' screen, as the start command starts it, and waits
    ''' until it runs; the caller kills it.</summary>
    Friend Function StartWindowManager() As Process
        Dim started As String = Path.Combine(Folder, "openbox-started")
        File.Delete(started) ' left by an earlier start
        Dim manager As Process = Process.Start(New ProcessStartInfo("openbox", "--startup ""touch " & started & """") With {.UseShellExecute = False})
        Threading.SpinWait.SpinUntil(Function() File.Exists(started), 10000)
        Return manager
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(Folder, True)
    End Sub
End Class

<CollectionDefinition("System")>
Public Class SystemCollection
    Implements ICollectionFixture(Of TestDatabases)
End Class
