Imports System.IO
Imports System.Net.Sockets
Imports System.Threading
Imports Mono.Data.Sqlite
Imports Xunit

' The window tests share one X display and the stand-in's ports.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module Helpers
    Public ReadOnly BinFolder As String = AppDomain.CurrentDomain.BaseDirectory

    ' The 4.x tables, as the OleDbSelectCommand texts of Form1 read them.
    Public Const Tables4x As String =
        "CREATE TABLE DOMAIN (Name TEXT, Dir TEXT, EmailLimit INT, IP TEXT, EmailLimit2 INT, ID INT, maxkb INT, maxkbtype INT);" &
        "CREATE TABLE USERS (UserName TEXT, Password TEXT, FirstName TEXT, LastName TEXT, DiskLimit INT, xDisable INT, RemoteAdmin INT, StoreToDisk INT, domainID INT, ID INT, ForwardMail INT, maxkb INT, maxkbtype INT, overrideauth INT);" &
        "CREATE TABLE DOMAINALIAS (DomainID INT, AliasName TEXT);" &
        "CREATE TABLE FORWARDS (ID INT, EmailAddr TEXT);" &
        "CREATE TABLE USERALIAS (ID INT, Alias TEXT, DomainID INT);" &
        "CREATE TABLE SYSTEM (Host TEXT);" &
        "CREATE TABLE orbsoverride (IP TEXT);" &
        "CREATE TABLE smtpoverride (IP TEXT);" &
        "CREATE TABLE ADMINLIST (UserID INT, DomainID INT);"

    ' Runs SQL on an SQLite file, creating it if needed, and returns the last result as text rows.
    Public Function Sql(ByVal file As String, ByVal text As String) As List(Of String)
        Dim rows As New List(Of String)
        Using db As New SqliteConnection("Data Source=" & file)
            db.Open()
            Using command As SqliteCommand = db.CreateCommand()
                command.CommandText = text
                Using reader As SqliteDataReader = command.ExecuteReader()
                    While reader.Read()
                        Dim values(reader.FieldCount - 1) As Object
                        reader.GetValues(values)
                        rows.Add(String.Join("|", values.Select(Function(v) If(TypeOf v Is Boolean, Math.Abs(CInt(v)), v))))
                    End While
                End Using
            End Using
        End Using
        Return rows
    End Function

    Public Function WaitFor(ByVal condition As Func(Of Boolean), ByVal seconds As Integer) As Boolean
        Dim deadline As DateTime = DateTime.Now.AddSeconds(seconds)
        While DateTime.Now < deadline
            If condition() Then Return True
            Thread.Sleep(200)
        End While
        Return condition()
    End Function

    Public Function Mono(ByVal program As String, ByVal ParamArray arguments As String()) As Process
        Dim start As New ProcessStartInfo("mono", """" & Path.Combine(BinFolder, program) & """ " & String.Join(" ", arguments.Select(Function(a) """" & a & """")))
        start.UseShellExecute = False
        Return Process.Start(start)
    End Function

    Public Function Xdotool(ByVal ParamArray arguments As String()) As String
        Return Run("xdotool", arguments)
    End Function

    ' Runs a command to its end and returns what it printed.
    Public Function Run(ByVal command As String, ByVal ParamArray arguments As String()) As String
        Dim start As New ProcessStartInfo(command, String.Join(" ", arguments.Select(Function(a) """" & a & """")))
        start.UseShellExecute = False
        start.RedirectStandardOutput = True
        Using tool As Process = Process.Start(start)
            Dim output As String = tool.StandardOutput.ReadToEnd()
            tool.WaitForExit()
            Return output.Trim()
        End Using
    End Function
End Module

' The SQL Server stand-in on a fresh folder, holding the 5.0 database MAILMAX5.
Public Class SqlServerStandIn
    Implements IDisposable
    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly Server As Process

    Public Sub New()
        Directory.CreateDirectory(Folder)
        Server = Mono("SqlServer.exe", Folder, Path.Combine(BinFolder, "Destination.sql"), "MAILMAX5")
        Assert.True(WaitFor(AddressOf Listening, 30), "the SQL Server stand-in did not start")
    End Sub

    Private Function Listening() As Boolean
        Try
            Using client As New TcpClient("127.0.0.1", 1433)
                Return True
            End Using
        Catch ex As SocketException
            Return False
        End Try
    End Function

    Public Function Destination(ByVal text As String) As List(Of String)
        Return Sql(Path.Combine(Folder, "MAILMAX5.db"), text)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Server.Kill()
        Server.WaitForExit()
        Directory.Delete(Folder, True)
    End Sub
End Class

' The real Convert.exe in a process of its own, driven through the X display as a user would.
Public Class ConvertWindow
    Implements IDisposable
    Private ReadOnly Program As Process = Mono("Convert.exe")
    Private Left, Top As Integer
    Private ScaleX, ScaleY As Double

    Public Sub New()
        Dim window As String = ""
        Assert.True(WaitFor(Function()
                                window = Xdotool("search", "--onlyvisible", "--name", "^4.x to 5.0 Conversion$")
                                Return window <> ""
                            End Function, 30), "the window did not open")
        Dim geometry As Dictionary(Of String, Integer) = Xdotool("getwindowgeometry", "--shell", window.Split(CChar(vbLf))(0)).Split(CChar(vbLf)).Select(Function(line) line.Split("="c)).ToDictionary(Function(pair) pair(0), Function(pair) CInt(pair(1)))
        Left = geometry("X")
        Top = geometry("Y")
        ' Mono scales the form: the designer's client area is 730 by 319.
        ScaleX = geometry("WIDTH") / 730
        ScaleY = geometry("HEIGHT") / 319
        ' The window is mapped a moment before it takes clicks.
        Thread.Sleep(1000)
    End Sub

    ' Clicks the middle of a control placed at this point of the designer's client area.
    Public Sub Click(ByVal x As Integer, ByVal y As Integer)
        Xdotool("mousemove", CStr(Left + CInt(x * ScaleX)), CStr(Top + CInt(y * ScaleY)))
        Thread.Sleep(300)
        Xdotool("click", "1")
        Thread.Sleep(300)
    End Sub

    Public Sub Type(ByVal x As Integer, ByVal y As Integer, ByVal text As String)
        Click(x, y)
        Xdotool("type", text)
        Thread.Sleep(300)
    End Sub

    Public Function Ended(ByVal seconds As Integer) As Boolean
        Return Program.WaitForExit(seconds * 1000)
    End Function

    ' Presses OK on each message box until the program ends; False if it has not ended in time.
    Public Function DismissMessagesUntilEnd(ByVal seconds As Integer) As Boolean
        Return WaitFor(Function()
                           Dim ok As String = Xdotool("search", "--onlyvisible", "--name", "^OK$")
                           If ok <> "" Then
                               Xdotool("mousemove", "--window", ok.Split(CChar(vbLf))(0), "10", "10")
                               Xdotool("click", "1")
                           End If
                           Return Program.WaitForExit(500)
                       End Function, seconds)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not Program.HasExited Then Program.Kill()
    End Sub
End Class

' The Kerberos stand-in's realm on a fresh folder, started through its script. Convert.exe, started
' from this process meanwhile, signs in with the ticket that the script got.
Public Class KerberosStandIn
    Implements IDisposable
    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())

    Public Sub New()
        Run("bash", Path.Combine(BinFolder, "Kerberos", "start.sh"), Folder)
        Assert.True(File.Exists(Path.Combine(Folder, "ccache")), "the Kerberos stand-in did not start")
        Environment.SetEnvironmentVariable("KRB5_CONFIG", Path.Combine(BinFolder, "Kerberos", "krb5.conf"))
        Environment.SetEnvironmentVariable("KRB5CCNAME", Path.Combine(Folder, "ccache"))
    End Sub

    ' The SQL Server services that the ticket cache holds tickets for, as klist names them, less the realm.
    Public Function ServiceTickets() As String()
        Return Run("klist").Split(CChar(vbLf)).Select(Function(line) line.Split(" "c).Last()).Where(Function(name) name.StartsWith("MSSQLSvc/")).Select(Function(name) name.Split("@"c)(0)).Distinct().OrderBy(Function(name) name).ToArray()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.SetEnvironmentVariable("KRB5_CONFIG", Nothing)
        Environment.SetEnvironmentVariable("KRB5CCNAME", Nothing)
        Using kdc As Process = Process.GetProcessById(CInt(File.ReadAllText(Path.Combine(Folder, "krb5kdc.pid"))))
            kdc.Kill()
            kdc.WaitForExit()
        End Using
        Directory.Delete(Folder, True)
    End Sub
End Class
