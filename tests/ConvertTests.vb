Imports System.IO
Imports Xunit

' The real Convert.exe, driven through its window, converting into the SQL Server stand-in.
Public Class ConvertTests

    Private Const Rows4x As String =
        "INSERT INTO DOMAIN VALUES ('one.com', 'd1', 10, '10.0.0.1', 100, 1, 0, 0), ('two.com', NULL, NULL, '10.0.0.1', NULL, 2, 0, 0)," &
        " ('three.com', 'd3', 5, NULL, 50, 3, 0, 0), (NULL, 'd4', 1, '10.0.0.9', 1, 4, 0, 0), ('five.com', 'd5', 1, '10.0.0.5', 1, 5, 0, 0);" &
        "INSERT INTO USERS VALUES ('joe', 'pw1', 'Joe', 'Smith', 1000, 0, 1, 1, 1, 11, 1, 500, 0, 0)," &
        " ('ann', 'pw2', NULL, NULL, NULL, 0, 0, 0, 1, 12, 0, 20, 1, 1), ('CatchRest', 'pw3', NULL, NULL, 0, 0, 0, 1, 2, 13, 0, 0, 0, 0)," &
        " ('ghost', 'pw4', NULL, NULL, 0, 0, 0, 1, 4, 14, 0, 0, 0, 0), ('bob', 'pw5', 'Bob', NULL, 0, 0, 0, 1, 3, 15, 0, 0, NULL, 0)," &
        " ('catchrest', 'pw6', NULL, NULL, 0, 0, 0, 1, 5, 16, 0, NULL, 1, 0);" &
        "INSERT INTO FORWARDS VALUES (11, 'joe@elsewhere.com'), (15, 'bob@elsewhere.com');" &
        "INSERT INTO USERALIAS VALUES (11, 'joey', 1), (12, 'annie', 1);" &
        "INSERT INTO DOMAINALIAS VALUES (1, 'one.net'), (2, 'one.net'), (3, 'three.net');" &
        "INSERT INTO SYSTEM VALUES ('mail.example.com');" &
        "INSERT INTO smtpoverride VALUES ('192.168.1.0'), ('172.16.0.5');" &
        "INSERT INTO orbsoverride VALUES ('10.1.1.1');" &
        "INSERT INTO ADMINLIST VALUES (11, 1), (15, 3), (99, 1), (14, 4);"

    ''' <summary>
    ''' Passes only if the process exits within 15 seconds of the single click; no database is set
    ''' up, so nothing else is checked.
    ''' </summary>
    <Fact>
    Public Sub CancelEndsTheProgram()
        Using window As New ConvertWindow()
            window.Click(677, 275)
            Assert.True(window.Ended(15))
        End Using
    End Sub

    <Fact>
    Public Sub ConvertsAnAccessSource()
        Using server As New SqlServerStandIn()
            Dim source As String = Path.Combine(server.Folder, "exmail4.mdb")
            ' The 4.x source is an SQLite file built by Sql inside the server's folder, so it is
            ' deleted with that folder when server is disposed.
            Sql(source, Tables4x & Rows4x)
            Using window As New ConvertWindow()
                window.Click(268, 28)
                window.Type(244, 66, source)
                window.Click(589, 275)
                ' Each message box shown during the conversion is answered with OK; only the
                ' program's exit within 90 seconds lets the assertions below read a finished
                ' destination.
                Assert.True(window.DismissMessagesUntilEnd(90), "the conversion did not end")
            End Using

            ' The domain without a name is skipped; a NULL Dir becomes empty; two.com's catch-all is CatchRest.
            Assert.Equal({"1|one.com|d1|10|100|0", "2|two.com||0|0|3", "3|three.com|d3|5|50|0", "4|five.com|d5|1|1|0"},
                         server.Destination("SELECT ID, DomainName, Dir, AccountLimit, DefaultDiskLimit, CatchAll FROM Domains ORDER BY ID"))
            ' StoreToDisk 1 keeps mail; maxkbtype 0 is kilobytes, 1 a message count; ghost's domain was skipped;
            ' five.com's catchrest, with no maxkb for its message count, is refused and leaves CatchAll at 0.
            Assert.Equal({"1|joe|1|1000|1|0|1|0|512000|0", "2|ann|1|0|0|1|0|1|0|20", "3|CatchRest|2|0|0|0|0|0|0|0", "4|bob|3|0|0|0|0|0|0|0"},
                         server.Destination("SELECT ID, UserName, DomainID, DiskLimit, RemoteAdminFlag, DiscardMailFlag, ForwardMailFlag, OverrideAuthFlag, SendLimitBytes, SendLimitMessages FROM Users ORDER BY ID"))
            ' joe's SendLimitBytes of 512000 is maxkb 500 × 1024 under maxkbtype 0, ann's 20 is a
            ' message count under maxkbtype 1, and her NULL DiskLimit reads as 0. Forwards follow
            ' the user renumbering, source IDs 11 and 15 becoming users 1 and 4.
            Assert.Equal({"1|joe@elsewhere.com", "4|bob@elsewhere.com"}, server.Destination("SELECT UserID, EmailAddr FROM Forwards ORDER BY UserID"))
            ' Both aliases name source domain 1, which keeps ID 1, while their users 11 and 12
            ' become 1 and 2.
            Assert.Equal({"1|joey|1", "2|annie|1"}, server.Destination("SELECT UserID, Alias, DomainID FROM UserAlias ORDER BY UserID"))
            ' The alias name given twice is kept once, for the first domain.
            Assert.Equal({"1|one.net", "3|three.net"}, server.Destination("SELECT DomainID, AliasName FROM DomainAlias ORDER BY AliasName"))

            ' 10.0.0.1 is shared: no default domain, the SYSTEM host. 10.0.0.5 is five.com's alone. No row for the NULL IP.
            Assert.Equal({"16777226|0|mail.example.com", "83886090|4|five.com"}, server.Destination("SELECT IP, DefaultDomainID, DisplayDomain FROM Connections ORDER BY IP"))
            Assert.Equal({"16777226|1", "16777226|2", "16777226|3", "83886090|1", "83886090|2", "83886090|3"},
                         server.Destination("SELECT IP, ServiceType FROM ServicePorts WHERE Port = 0 AND LowWaterMark = 50 AND HighWaterMark = 200 AND StepRate = 10 ORDER BY IP, ServiceType"))

            ' smtpoverride as NoAuth rules, then orbsoverride as NoOpenRelayCheck rules; a .0 address covers 0-255.
            Assert.Equal({"0|192|168|1|0|255|0|1", "1|172|16|0|5|5|0|1", "2|10|1|1|1|1|1|0"},
                         server.Destination("SELECT Sequence, IP1Lo, IP2Lo, IP3Lo, IP4Lo, IP4Hi, NoOpenRelayCheck, NoAuth FROM GlobalBlocks WHERE IP1Lo = IP1Hi AND IP2Lo = IP2Hi AND IP3Lo = IP3Hi ORDER BY Sequence"))
            ' An admin whose user, or whose user and domain, were not converted is left out.
            Assert.Equal({"1|1", "4|3"}, server.Destination("SELECT UserID, DomainID FROM AdminList ORDER BY UserID"))
        End Using
    End Sub

    <Fact>
    Public Sub ConvertsASqlServerSource()
        Using server As New SqlServerStandIn()
            ' The source is the file MailMax4.db in the server's folder, just as the destination
            ' MAILMAX5 is the MAILMAX5.db that Destination reads, and MailMax4 is the database
            ' name typed below.
            Sql(Path.Combine(server.Folder, "MailMax4.db"), Tables4x &
                "INSERT INTO DOMAIN VALUES ('one.com', 'd1', 10, '10.0.0.1', 100, 7, 0, 0), ('two.com', 'd2', 3, '10.0.0.2', 30, 8, 0, 0);" &
                "INSERT INTO USERS VALUES ('joe', 'pw1', 'Joe', 'Smith', 1000, 0, 0, 1, 7, 21, 1, 0, 0, 0), ('amy', 'pw2', 'Amy', NULL, 0, 0, 0, 1, 8, 22, 0, 0, 0, 0);" &
                "INSERT INTO FORWARDS VALUES (21, 'joe@elsewhere.com');" &
                "INSERT INTO USERALIAS VALUES (22, 'amelia', 8);" &
                "INSERT INTO DOMAINALIAS VALUES (8, 'two.net');")
            Using window As New ConvertWindow()
                window.Click(108, 28)
                ' The source host is the same server that holds the destination.
                window.Type(244, 98, "127.0.0.1\MAILMAX5")
                window.Type(244, 170, "sa")
                window.Type(244, 202, "secret")
                window.Type(244, 234, "MailMax4")
                window.Click(589, 275)
                Assert.True(window.DismissMessagesUntilEnd(90), "the conversion did not end")
            End Using

            ' Source domain IDs 7 and 8 and user IDs 21 and 22 are renumbered from 1, and the
            ' alias rows follow them: domain 8 becomes 2 in both UserAlias and DomainAlias.
            Assert.Equal({"1|one.com", "2|two.com"}, server.Destination("SELECT ID, DomainName FROM Domains ORDER BY ID"))
            Assert.Equal({"1|joe|1", "2|amy|2"}, server.Destination("SELECT ID, UserName, DomainID FROM Users ORDER BY ID"))
            Assert.Equal({"1|joe@elsewhere.com"}, server.Destination("SELECT UserID, EmailAddr FROM Forwards"))
            Assert.Equal({"2|amelia|2"}, server.Destination("SELECT UserID, Alias, DomainID FROM UserAlias"))
            Assert.Equal({"2|two.net"}, server.Destination("SELECT DomainID, AliasName FROM DomainAlias"))
        End Using
    End Sub

    <Fact>
    Public Sub ConvertsWithNTAuthentication()
        ' kerberos sets KRB5_CONFIG and KRB5CCNAME in this process before the window starts, so
        ' Convert.exe inherits them; it is disposed before server, which clears them again.
        Using server As New SqlServerStandIn(), kerberos As New KerberosStandIn()
            Sql(Path.Combine(server.Folder, "MailMax4.db"), Tables4x &
                "INSERT INTO DOMAIN VALUES ('one.com', 'd1', 10, '10.0.0.1', 100, 7, 0, 0);" &
                "INSERT INTO USERS VALUES ('joe', 'pw1', 'Joe', 'Smith', 1000, 0, 0, 1, 7, 21, 1, 0, 0, 0);")
            Using window As New ConvertWindow()
                window.Click(108, 28)
                ' The source is reached as 127.0.0.1, the destination as 127.0.0.1\MAILMAX5: each asks for its own service ticket.
                window.Type(244, 98, "127.0.0.1")
                ' No user name or password is typed, unlike the SQL Server source test; the clicks
                ' here and after the database name take their place.
                window.Click(172, 132)
                window.Type(244, 234, "MailMax4")
                window.Click(548, 140)
                window.Click(589, 275)
                Assert.True(window.DismissMessagesUntilEnd(90), "the conversion did not end")
            End Using

            Assert.Equal({"1|one.com"}, server.Destination("SELECT ID, DomainName FROM Domains"))
            Assert.Equal({"1|joe|1"}, server.Destination("SELECT ID, UserName, DomainID FROM Users"))
            ' ServiceTickets returns distinct names in sorted order, so this exact pair shows that
            ' both connections asked for a ticket and no other service did.
            Assert.Equal({"MSSQLSvc/localhost", "MSSQLSvc/localhost:mailmax5"}, kerberos.ServiceTickets())
        End Using
    End Sub

End Class
