Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit
Imports Convert

' The window as Main creates it, shown in this process.
Public Class FormTests
    Implements IDisposable
    ''' <summary>
    ''' xUnit makes a new FormTests for each test, so every test gets its own Form1 in its starting
    ''' state, disposed again by Dispose.
    ''' </summary>
    Private ReadOnly Window As New Form1()

    Public Sub New()
        Window.Show()
    End Sub

    ''' <summary>
    ''' Searches all nested controls and takes the first match; a name with no control throws, which
    ''' fails the test.
    ''' </summary>
    Private Function Find(Of T As Control)(ByVal name As String) As T
        Return CType(Window.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>
    ''' Results keep the order of the names given, so assertions compare them position by position.
    ''' </summary>
    Private Function Enabled(ByVal ParamArray names As String()) As Boolean()
        Return names.Select(Function(name) Find(Of Control)(name).Enabled).ToArray()
    End Function

    ' Clicks Convert and returns the text of the message box that it shows, pressing its OK.
    Private Function ConvertMessage() As String
        ' PerformClick blocks while the handler shows its modal message box, so the text is read
        ' from a Windows Forms timer whose ticks the box's message loop keeps running. text stays
        ' Nothing if no other form opens.
        Dim text As String = Nothing
        Dim timer As New Timer()
        timer.Interval = 100
        AddHandler timer.Tick, Sub()
                                   For Each open As Form In Application.OpenForms
                                       ' Any open form besides the test's own window is taken to
                                       ' be the message box.
                                       If open IsNot Window Then
                                           ' Mono's message box keeps its text in this field.
                                           text = CStr(open.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(open))
                                           ' Stopped before closing so a later tick cannot read
                                           ' the same box again; closing it lets PerformClick
                                           ' return.
                                           timer.Stop()
                                           open.Close()
                                           Exit For
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Find(Of Button)("btnConvert").PerformClick()
        timer.Dispose()
        Return text
    End Function

    <Fact>
    Public Sub StartsWithItsDefaults()
        Assert.Equal("4.x to 5.0 Conversion", Window.Text)
        Assert.Equal("Ready", Find(Of Control)("StatusBar1").Text)
        Assert.Equal({"127.0.0.1\MAILMAX5", "sa", "", "MAILMAX5"}, {"txtDestHost", "txtDestUserName", "txtLocalPassword", "txtDestDBName"}.Select(Function(name) Find(Of TextBox)(name).Text))
        ' Neither source kind is chosen at start, so the Access path and all SQL Server source
        ' fields are off.
        Assert.Equal({False, False, False, False, False, False}, Enabled("txtPath", "txtHost", "txtUserName", "txtSAPass", "txtDB", "CheckBoxNTAuth"))
    End Sub

    <Fact>
    Public Sub SourceKindSwitchesTheSourceFields()
        Find(Of RadioButton)("radioSQL").PerformClick()
        Assert.Equal({False, True, True, True, True, True}, Enabled("txtPath", "txtHost", "txtUserName", "txtSAPass", "txtDB", "CheckBoxNTAuth"))
        Find(Of RadioButton)("radioAccess").PerformClick()
        Assert.Equal({True, False, False, False, False, False}, Enabled("txtPath", "txtHost", "txtUserName", "txtSAPass", "txtDB", "CheckBoxNTAuth"))
    End Sub

    <Fact>
    Public Sub NTAuthenticationSwitchesUserNameAndPassword()
        Find(Of RadioButton)("radioSQL").PerformClick()
        ' Setting Checked directly runs the same change handlers that a click would.
        Find(Of CheckBox)("CheckBoxNTAuth").Checked = True
        Find(Of CheckBox)("CheckBoxNTAuthDest").Checked = True
        Assert.Equal({False, False, False, False}, Enabled("txtUserName", "txtSAPass", "txtDestUserName", "txtLocalPassword"))
        Find(Of CheckBox)("CheckBoxNTAuth").Checked = False
        Find(Of CheckBox)("CheckBoxNTAuthDest").Checked = False
        ' radioSQL stays chosen from the first step, so unchecking gives the source fields back.
        Assert.Equal({True, True, True, True}, Enabled("txtUserName", "txtSAPass", "txtDestUserName", "txtLocalPassword"))
    End Sub

    <Fact>
    Public Sub AccessSourceWithoutPathConvertsNothing()
        Find(Of RadioButton)("radioAccess").PerformClick()
        ' With no path the click only shows the message: the status bar stays Ready and the button
        ' stays enabled.
        Assert.Equal("Please specify a Database path.", ConvertMessage())
        Assert.Equal({"Ready", "True"}, {Find(Of Control)("StatusBar1").Text, Find(Of Button)("btnConvert").Enabled.ToString()})
    End Sub

    <Fact>
    Public Sub SqlServerSourceWithoutHostOrDatabaseConvertsNothing()
        Find(Of RadioButton)("radioSQL").PerformClick()
        ' Each missing part alone triggers the message: first the host is empty, then the host is
        ' set and the database cleared.
        Find(Of TextBox)("txtDB").Text = "MailMax4"
        Assert.Equal("Please specify a host and Database Name with Authentication Information", ConvertMessage())
        Find(Of TextBox)("txtHost").Text = "127.0.0.1"
        Find(Of TextBox)("txtDB").Text = ""
        Assert.Equal("Please specify a host and Database Name with Authentication Information", ConvertMessage())
        Assert.Equal({"Ready", "True"}, {Find(Of Control)("StatusBar1").Text, Find(Of Button)("btnConvert").Enabled.ToString()})
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Window.Dispose()
        ' Lets the X windows of the form and its message boxes go before the next test looks for windows.
        Application.DoEvents()
    End Sub
End Class
