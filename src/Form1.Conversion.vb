' Copies mail-server data from a source database (SQL Server, or an Access file through Jet OLE
' DB) into a destination SQL database, driven by the form's controls. btnConvert_Click checks the
' inputs and sets up both connections, then DoConvert loads every source and destination table
' into two DataSets and walks the source domains, inserting each domain and then its users,
' forwards, user aliases and domain aliases. Each new row is saved at once with its adapter's
' Update and is taken back out of the DataSet if the save fails, so later Updates do not retry it.
' Old-to-new domain and user IDs are collected in DomainIDList and UserIDList, which DomainAdmins
' reads at the end to remap admin rows. ConvertIPs, IPtoInt32 and AddServicePorts create a
' connection record and service-port rows for each domain's IP address.
Option Explicit On 
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks the chosen source, builds the source and destination connection strings, disables the
    ''' button and runs DoConvert on the UI thread. If a required field is empty it shows a message
    ''' and returns before any connection is changed. The connection strings must be set before
    ''' DoConvert, because every adapter fills and updates through these connections.
    ''' </summary>
    Private Sub btnConvert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConvert.Click
        'Check for Errors
        'Build Database Connections 
        'Loop through the original and add & convert records if possible.
        If radioSQL.Checked Then
            ' Only the host and database name are required here; the user name and password boxes
            ' are not checked.
            If txtHost.Text = "" Or txtDB.Text = "" Then
                ' Returning here leaves the button enabled, so the user can correct the fields and
                ' click again.
                MessageBox.Show("Please specify a host and Database Name with Authentication Information")
                Exit Sub
            End If
            'Are we using NT Auth
            If CheckBoxNTAuth.Checked Then
                ' The source checkbox only picks the source builder; the destination's
                ' authentication is chosen on its own below.
                BuildSourceSQLConnectStringNT()
            Else
                BuildSourceSQLConnectString()
            End If
            'AreWe using NT Auth
            If CheckBoxNTAuthDest.Checked Then
                ' The destination is a SQL database in both branches, so the same two builders are
                ' used for it whichever source is selected.
                BuildDestSQLConnectStringNT()
            Else
                BuildDestSQLConnectString()
            End If
            ' Disabling the button stops it from being used again. When DoConvert finishes
            ' normally it ends the application, so nothing re-enables the button.
            btnConvert.Enabled = False
            StatusBar1.Text = "Please Wait"
            'Do the conversion.
            DoConvert()

        ElseIf radioAccess.Checked Then
            If txtPath.Text = "" Then
                MessageBox.Show("Please specify a Database path.")
                Exit Sub
            End If
            ' The path text is concatenated straight into the Jet 4.0 OLE DB string as the Data
            ' Source. No SQL source builder runs in this branch.
            Me.ConnectionOrigin.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + txtPath.Text + ";"


            'Source should already be ready, buit the destination Database.
            'Are we using NT Auth
            If CheckBoxNTAuthDest.Checked Then
                ' Same destination setup as in the SQL branch.
                BuildDestSQLConnectStringNT()
            Else
                BuildDestSQLConnectString()
            End If
            btnConvert.Enabled = False
            StatusBar1.Text = "Please Wait"
            'Do the conversion
            DoConvert()
        End If
    End Sub

    ''' <summary>
    ''' Enables the host, database, user, password and NT-auth controls for a SQL source and
    ''' disables the Access path box. When the SQL option is not checked, it does the opposite.
    ''' </summary>
    Private Sub radioSQL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioSQL.Click
        If radioSQL.Checked Then
            txtHost.Enabled = True
            txtPath.Enabled = False
            txtSAPass.Enabled = True
            txtDB.Enabled = True
            txtUserName.Enabled = True
            CheckBoxNTAuth.Enabled = True
        Else
            txtHost.Enabled = False
            txtPath.Enabled = True
            txtSAPass.Enabled = False
            txtDB.Enabled = False
            txtUserName.Enabled = False
            CheckBoxNTAuth.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Counterpart of radioSQL_Click. With the Access source selected, only the file path box is
    ''' enabled.
    ''' </summary>
    Private Sub radioAccess_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioAccess.Click
        If radioAccess.Checked Then
            txtHost.Enabled = False
            txtPath.Enabled = True
            txtSAPass.Enabled = False
            txtDB.Enabled = False
            txtUserName.Enabled = False
            CheckBoxNTAuth.Enabled = False
        Else
            txtHost.Enabled = True
            txtPath.Enabled = False
            txtSAPass.Enabled = True
            txtDB.Enabled = True
            txtUserName.Enabled = True
            CheckBoxNTAuth.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' The End statement stops the process at once, without the usual form closing events.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        End
    End Sub
    'Here's where the conversion meet happens.
    Public Sub DoConvert()
        'Declare variables to work with.
        Dim dsOrigin As New DataSet()
        ' dsOrigin holds every source table. dsDestination holds the destination tables, so new
        ' rows get the right schema from NewRow and are sent by each table's adapter.
        Dim dsDestination As New DataSet
        ' These row variables are declared once and reused on every pass of the loops below.
        Dim drForward As DataRow, drUserAlias As DataRow, drDomainAlias As DataRow
        Dim NewDomainID As Integer, NewUserID As Integer, OldDomainID As Integer

        ' GoodRow records whether the latest insert succeeded. It is reset for each domain, each
        ' matching user and each forward or alias row, and it decides whether the nested steps
        ' run.
        Dim GoodRow As Boolean = True
        'Get the Domain Information
        Try
            ' Only this fill and the destination Users fill are wrapped. A failure shows the
            ' exception text and carries on with what was loaded; any other failed Fill throws out
            ' of DoConvert. The loops read tables by name ("Domain", "Users", "Forwards",
            ' "USERALIAS", "DomainAlias"), so each adapter must fill a table with that name.
            daDomainsOrigin.Fill(dsOrigin)
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
        'Get the Users Data
        daUsersOrigin.Fill(dsOrigin)
        'Get the DomainAlias
        daDomainAliasOrigin.Fill(dsOrigin)
        'Get the forwards
        daForwardsOrigin.Fill(dsOrigin)
        'Get UserAlias
        daUserAliasOrigin.Fill(dsOrigin)

        '***************************************************************************************************************************
        '***************************************************************************************************************************
        'Get all of the destination data, so we can insert records.
        'Domains
        daDomainsDestination.Fill(dsDestination)
        'Users
        'Get the Users Data
        Try
            ' The existing destination users stay in this table, and the final message counts them
            ' too.
            daUsersDestination.Fill(dsDestination)
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
        'DomainAlias
        daDomainAliasDestination.Fill(dsDestination)
        'Forwards
        daForwardsDestination.Fill(dsDestination)
        'UserAlias
        daUserAliasDestination.Fill(dsDestination)
        ' drNew stays referenced after its domain is inserted, so a catchrest user later in the
        ' loop can set that domain's CatchAll and save it again.
        Dim drDomain As DataRow, drNew As DataRow
        ' Domains with a null or empty Name are skipped, and so are their users, forwards and
        ' aliases, because all of that work is nested inside this check.
        For Each drDomain In dsOrigin.Tables("Domain").Rows
            ' NewRow returns a detached row with the destination schema; it becomes part of the
            ' table only at Rows.Add.
            drNew = dsDestination.Tables("Domains").NewRow
            GoodRow = True

            ' Comparison operators share one precedence level and run left to right, so this reads
            ' as (value Is DBNull.Value) = False, meaning the Name is not null.
            If drDomain("Name") Is DBNull.Value = False Then
                ' With Option Strict off, the object value is compared as a string, so an empty
                ' name is rejected here.
                If drDomain("Name") <> "" Then
                    drNew("DomainName") = drDomain("Name").ToString.Trim
                    ' DBNull.ToString returns an empty string, so a null Dir is stored as an empty
                    ' string.
                    If drDomain("Dir") Is DBNull.Value OrElse drDomain("Dir") = "" Then
                        'Error.   What should we do here? 
                        drNew("Dir") = drDomain("Dir").ToString.Trim
                    Else
                        drNew("Dir") = drDomain("Dir").ToString.Trim

                    End If
                    ' A null EmailLimit becomes an AccountLimit of 0; any other value is copied
                    ' unchanged.
                    If drDomain("EmailLimit") Is DBNull.Value Then
                        drNew("AccountLimit") = 0
                    Else
                        drNew("AccountLimit") = drDomain("EmailLimit")
                    End If
                    ' EmailLimit2 maps to DefaultDiskLimit by the same null-to-0 rule.
                    If drDomain("EmailLimit2") Is DBNull.Value Then
                        drNew("DefaultDiskLimit") = 0
                    Else
                        drNew("DefaultDiskLimit") = drDomain("EmailLimit2")
                    End If
                    'Do stuff with record.

                    'set defaults and stuff first.
                    drNew("DomainType") = 0
                    ' Destination columns with no source counterpart are set to 0, so the inserted
                    ' row has an explicit value for each. CatchAll starts at 0 and may be replaced
                    ' by a catchrest user's new ID further down.
                    drNew("SmartHosting") = 0
                    drNew("SendLimitMessages") = 0
                    drNew("SendLimitBytes") = 0
                    drNew("DisableSMTPFlag") = 0
                    drNew("DisablePop3Flag") = 0
                    drNew("DisableImap4Flag") = 0
                    drNew("HouseKeepingType") = 0
                    drNew("HouseKeepingThresh") = 0
                    drNew("CatchAll") = 0
                    drNew("OverLimitNotice") = 0
                    drNew("OverLimit") = 0
                    drNew("BlankPasswordSetting") = 0

                    ' Update below sends every pending change in the adapter's table, which at
                    ' this point is this new domain row.
                    dsDestination.Tables("Domains").Rows.Add(drNew)
                    'Now update the database.  If an error occures.
                    Try
                        ' If the insert fails, the row is removed so later Update calls do not
                        ' resend it. GoodRow is set to False so that this domain's users, IPs and
                        ' aliases are skipped.
                        daDomainsDestination.Update(dsDestination)
                    Catch ex As Exception
                        GoodRow = False
                        dsDestination.Tables("Domains").Rows.Remove(drNew)


                    End Try
                    '
                    ' Did the domains row add sucesfully?
                    '
                    If GoodRow = True Then
                        ' The new ID is read from the last row of Domains, which is the row just
                        ' added. For this to work, the adapter's insert must bring the ID assigned
                        ' by the database back into that row. For example, with 5 existing rows,
                        ' the new domain is Rows(5).
                        OldDomainID = CType(drDomain("ID"), Int32)
                        NewDomainID = CType(dsDestination.Tables("Domains").Rows(dsDestination.Tables("Domains").Rows.Count - 1)("ID"), Int32)
                        ' ConvertIPs is given the whole source Domain table so it can tell whether
                        ' other domains share this domain's IP.
                        ConvertIPs(drDomain, dsOrigin.Tables("Domain"), NewDomainID)

                        'Here we need to store the two values to a key value of domains.
                        Dim dom As New DomainIds
                        ' This old-to-new pair is what DomainAdmins later uses to translate each
                        ' admin row's DomainID.
                        dom.OldDomainID = OldDomainID
                        dom.NewDomainID = NewDomainID
                        DomainIDList.Add(dom)

                        'And here it goes to the Users Table
                        For Each drUser As DataRow In dsOrigin.Tables("Users").Rows
                            'Only add a user if for the domain that we are adding.
                            'ID will be the ID for the domain.

                            If drUser("domainID") Is DBNull.Value = False Then
                                ' Users are matched to the domain by the old domain ID. The full
                                ' Users table is scanned once for every domain, so 10 domains and
                                ' 1,000 users give 10,000 comparisons.
                                If drUser("domainID") = OldDomainID Then
                                    'This is a good row now how about the forwards and stuff while we are at it.
                                    GoodRow = True
                                    ' A user with a null UserName is skipped, along with its
                                    ' forwards and aliases.
                                    If drUser("UserName") Is DBNull.Value = False Then

                                        'We have a good user it sounds like.
                                        Dim drNewUser As DataRow
                                        ' FirstName and LastName are copied raw, so a null stays
                                        ' DBNull in the new row. UserName and Password are
                                        ' trimmed, and a null Password becomes an empty string.
                                        drNewUser = dsDestination.Tables("Users").NewRow
                                        drNewUser("UserName") = drUser("UserName").ToString.Trim
                                        drNewUser("DomainID") = NewDomainID
                                        drNewUser("Password") = drUser("Password").ToString.Trim
                                        drNewUser("FirstName") = drUser("FirstName")
                                        drNewUser("LastName") = drUser("LastName")
                                        drNewUser("Type") = 0
                                        If drUser("DiskLimit") Is DBNull.Value Then
                                            drNewUser("DiskLimit") = 0
                                        Else
                                            drNewUser("DiskLimit") = drUser("DiskLimit")
                                        End If
                                        If drUser("RemoteAdmin") Is DBNull.Value Then
                                            drNewUser("RemoteAdminFlag") = 0
                                        Else
                                            drNewUser("RemoteAdminFlag") = drUser("RemoteAdmin")
                                        End If
                                        ' StoreToDisk is inverted. A value of 1 gives
                                        ' DiscardMailFlag 0, any other non-null value gives 1, and
                                        ' null gives 0. For example, StoreToDisk 0 gives
                                        ' DiscardMailFlag 1.
                                        If drUser("StoreToDisk") Is DBNull.Value Then
                                            drNewUser("DiscardMailFlag") = 0
                                        Else
                                            If drUser("StoreToDisk") = 1 Then
                                                drNewUser("DiscardMailFlag") = 0
                                            Else
                                                drNewUser("DiscardMailFlag") = 1
                                            End If
                                        End If

                                        If drUser("ForwardMail") Is DBNull.Value Then
                                            drNewUser("ForwardMailFlag") = 0
                                        Else
                                            drNewUser("ForwardMailFlag") = drUser("ForwardMail")
                                        End If

                                        If drUser("overrideauth") Is DBNull.Value Then
                                            drNewUser("OverrideAuthFlag") = 0
                                        Else
                                            drNewUser("OverrideAuthFlag") = drUser("overrideauth")
                                        End If
                                        drNewUser("OverrideSendLimit") = 0

                                        drNewUser("SendLimitMessages") = 0
                                        'Fix the maxkbtype.
                                        If drUser("maxkbtype") Is DBNull.Value Then
                                            drNewUser("SendLimitBytes") = 0
                                            drNewUser("SendLimitMessages") = 0
                                        Else
                                            If drUser("maxkbtype") = 0 Then
                                                ' it is in KB.  so * 1024.
                                                drNewUser("SendLimitBytes") = drUser("maxkb") * 1024
                                                drNewUser("SendLimitMessages") = 0
                                            Else
                                                drNewUser("SendLimitBytes") = 0
                                                drNewUser("SendLimitMessages") = drUser("maxkb")
                                            End If
                                        End If
                                        drNewUser("HousekeepingType") = 0
                                        drNewUser("HouseKeepingThresh") = 0
                                        drNewUser("LastIP") = 0
                                        drNewUser("LastConnectTime") = 0
                                        drNewUser("LastSend") = 0
                                        drNewUser("MessagesSent") = 0
                                        drNewUser("BytesSent") = 0
                                        drNewUser("OverlimitWarningSent") = 0


                                        ' ADD THE USER  ***************************************************
                                        dsDestination.Tables("Users").Rows.Add(drNewUser)

                                        Try
                                            ' If the insert fails, the row is removed and GoodRow
                                            ' is False. No ID mapping is stored, and the user's
                                            ' forwards and aliases are skipped.
                                            daUsersDestination.Update(dsDestination)
                                        Catch ex As Exception
                                            GoodRow = False
                                            dsDestination.Tables("Users").Rows.Remove(drNewUser)
                                        End Try


                                        ' UPDATE DOMAINS WITH CATCHALL***************************************************

                                        If drUser("UserName").ToString.ToLower.Trim = "catchrest" Then
                                            'we need to update the domains table with the domainID
                                            If GoodRow = False OrElse drNewUser("ID") Is DBNull.Value Then
                                                ' If the user insert failed (its row is removed,
                                                ' so its ID is not read) or returned no ID,
                                                ' CatchAll stays at 0.
                                                drNew("CatchAll") = 0
                                            Else
                                                drNew("CatchAll") = drNewUser("ID")
                                                ' drNew is already in the table, so this Update
                                                ' sends the CatchAll change for the existing domain
                                                ' row.
                                                daDomainsDestination.Update(dsDestination)
                                            End If


                                        End If

                                        ' IF GOOD ROW   ********************************************************
                                        If GoodRow = True Then
                                            'Get the new UserID.
                                            NewUserID = CType(dsDestination.Tables("Users").Rows(dsDestination.Tables("Users").Rows.Count - 1)("ID"), Int32)

                                            'Here we need to store the two values to a key value of domains.
                                            Dim use As New UserIds
                                            ' Each successful user is recorded for DomainAdmins in
                                            ' the same way as each domain.
                                            use.OldUserID = CType(drUser("ID"), Int32)
                                            use.NewUserID = NewUserID
                                            UserIDList.Add(use)


                                            'FORWARDS***************************************************
                                            For Each drForward In dsOrigin.Tables("Forwards").Rows

                                                ' GoodRow is reset for each forward row. After the
                                                ' loop it reflects only the last forward row
                                                ' checked, so a failed insert of the last matching
                                                ' forward also skips the user aliases below.
                                                GoodRow = True
                                                ' Forward rows link to users through their own ID
                                                ' column, which must equal the source user's ID. The
                                                ' whole Forwards table is scanned for every migrated
                                                ' user.
                                                If drForward("ID") Is DBNull.Value = False And _
                                                drForward("EmailAddr") Is DBNull.Value = False Then

                                                    'We have a good forwards now do we have a user that forwards?
                                                    If drForward("ID") = drUser("ID") Then
                                                        Dim drNewForward As DataRow
                                                        drNewForward = dsDestination.Tables("Forwards").NewRow

                                                        ' Each forward points at the user's new ID, not the
                                                        ' old one.
                                                        drNewForward("UserID") = NewUserID
                                                        drNewForward("EmailAddr") = drForward("EmailAddr").ToString.Trim
                                                        dsDestination.Tables("Forwards").Rows.Add(drNewForward)
                                                        Try
                                                            ' A failed forward is removed from the DataSet and
                                                            ' the loop continues with the next forward row.
                                                            daForwardsDestination.Update(dsDestination)
                                                        Catch ex As Exception
                                                            GoodRow = False
                                                            dsDestination.Tables("Forwards").Rows.Remove(drNewForward)
                                                        End Try

                                                    End If
                                                End If
                                            Next 'Foward

                                            'Do userAlias while we are here
                                            If GoodRow = True Then
                                                ' User aliases are matched by their ID column
                                                ' against the source user's ID, in the same way as
                                                ' forwards.
                                                For Each drUserAlias In dsOrigin.Tables("USERALIAS").Rows
                                                    GoodRow = True
                                                    ' All three fields must be non-null. Because And
                                                    ' does not short-circuit, all three tests are
                                                    ' evaluated.
                                                    If drUserAlias("ID") Is DBNull.Value = False And _
                                                                        drUserAlias("Alias") Is DBNull.Value = False And _
                                                                        drUserAlias("DomainID") Is DBNull.Value = False Then

                                                        If drUserAlias("ID") = drUser("ID") Then
                                                            'Add the UserAlias
                                                            Dim drNewAlias As DataRow
                                                            drNewAlias = dsDestination.Tables("UserAlias").NewRow

                                                            drNewAlias("UserID") = NewUserID
                                                            drNewAlias("Alias") = drUserAlias("Alias").ToString.Trim
                                                            ' The alias takes the new ID of the domain being
                                                            ' processed, not the DomainID value stored in the
                                                            ' source alias row.
                                                            drNewAlias("DomainID") = NewDomainID
                                                            dsDestination.Tables("UserAlias").Rows.Add(drNewAlias)
                                                            Try
                                                                daUserAliasDestination.Update(dsDestination)
                                                            Catch ex As Exception
                                                                'THere was an error so remove the row and keep going.
                                                                dsDestination.Tables("UserAlias").Rows.Remove(drNewAlias)
                                                            End Try
                                                        End If
                                                    End If
                                                Next
                                            End If
                                        End If

                                    End If 'UserName is not DBNull
                                End If 'The OldDomainID equals the current users DomainID = OldDomainID
                            End If 'Is Not DBNull
                        Next 'Users row

                        ' The domain row was added; a user, forward or alias that failed does
                        ' not keep the domain's aliases out.
                        GoodRow = True
                        ' DO DOMAIN ALIAS WHILE WEARE HERE
                        If GoodRow = True Then
                            ' Domain aliases are matched by the old domain ID. Rows with a null
                            ' DomainID or AliasName are ignored.
                            For Each drDomainAlias In dsOrigin.Tables("DomainAlias").Rows

                                If drDomainAlias("DomainID") Is DBNull.Value = False And _
                                                    drDomainAlias("AliasName") Is DBNull.Value = False Then
                                    If drDomainAlias("DomainID") = OldDomainID Then
                                        'Add the DomainAlias
                                        Dim drNewAlias As DataRow
                                        drNewAlias = dsDestination.Tables("DomainAlias").NewRow

                                        drNewAlias("DomainID") = NewDomainID
                                        drNewAlias("AliasName") = drDomainAlias("AliasName").ToString.Trim
                                        dsDestination.Tables("DomainAlias").Rows.Add(drNewAlias)
                                        Try
                                            ' A failed alias is removed and the loop continues, so
                                            ' one bad alias does not stop the rest.
                                            daDomainAliasDestination.Update(dsDestination)
                                        Catch ex As Exception
                                            'THere was an error so remove the row and keep going.
                                            dsDestination.Tables("DomainAlias").Rows.Remove(drNewAlias)
                                        End Try
                                    End If
                                End If
                            Next
                        End If
                    End If
                End If
            End If


        Next 'Domains Row
        'CLEANUP
        ' IGNOREsys 
        ' IGNOREadmin List, domains who they can control
        SmtpOrbOverrides()
        ' This runs after every domain has been processed, so DomainIDList and UserIDList are
        ' complete when DomainAdmins reads them.
        DomainAdmins()

        ' The counts are of all rows in the destination tables, including rows loaded at the
        ' start, and not only rows added in this run. For example, 3 existing domains plus 2 added
        ' reports 5. Rows removed after failed saves are not counted.
        MessageBox.Show("Number of Domains added: " & dsDestination.Tables("Domains").Rows.Count.ToString & _
        " Number of Users added: " & dsDestination.Tables("Users").Rows.Count.ToString)
        'All done End the application
        End


    End Sub
    ''' <summary>
    ''' Copies each source admin-list row to the destination, replacing its old domain and user IDs
    ''' with the new ones recorded during DoConvert.
    ''' </summary>
    Private Sub DomainAdmins()
        Dim drAdmin As DataRow
        Dim drNew As DataRow
        Dim dtOrigin As New DataTable
        Dim dtDestination As New DataTable

        Dim iDomain As DomainIds
        Dim Domainhash As New Hashtable
        Dim NewDomain As Int32
        Dim iUser As UserIds
        Dim UserHash As New Hashtable
        Dim NewUser As Int32

        For Each iDomain In DomainIDList
            ' Hashtable.Add throws on a duplicate key, so each old domain ID, and below each old
            ' user ID, may appear in its list only once.
            Domainhash.Add(iDomain.OldDomainID, iDomain.NewDomainID)
        Next
        For Each iUser In UserIDList
            UserHash.Add(iUser.OldUserID, iUser.NewUserID)
        Next

        ' The origin admin rows are read from dtOrigin; the destination table is loaded first so
        ' that NewRow has its schema.
        daAdminListOrigin.Fill(dtOrigin)
        daAdminListDestination.Fill(dtDestination)
        NewDomain = 0
        NewUser = 0

        For Each drAdmin In dtOrigin.Rows
            drNew = dtDestination.NewRow()
            ' A key that is not in the hashtable returns Nothing, which CType turns into 0, and
            ' the check below treats 0 as not migrated. A lookup matches only when the column
            ' value is boxed as Int32, the type of the stored keys.
            NewDomain = CType(Domainhash(drAdmin("DomainID")), Integer)
            NewUser = CType(UserHash(drAdmin("UserID")), Integer)
            'only add the row if both the domain and the user were migrated.
            If NewDomain <> 0 And NewUser <> 0 Then
                drNew("UserID") = NewUser
                drNew("DomainID") = NewDomain
                dtDestination.Rows.Add(drNew)
                Try
                    ' Each admin row is saved as soon as it is added. If the save fails, the row
                    ' is removed so later Updates do not resend it.
                    daAdminListDestination.Update(dtDestination)
                Catch ex As Exception
                    dtDestination.Rows.Remove(drNew)
                End Try
            End If
        Next
    End Sub

    ''' <summary>
    ''' Creates a destination connection record for the domain's IP the first time that IP is seen,
    ''' then adds its service ports. Domains whose IP is empty, does not convert, or is already
    ''' recorded add nothing.
    ''' </summary>
    Public Sub ConvertIPs(ByRef DomainRow As DataRow, ByRef Domains As DataTable, ByVal NewDomainID As Int32)
        ' If the IP doesnt exist in the connections table it is added.
        ' If more than one domain has the address, the default domain ID is 0; otherwise it is the new domain ID.

        Dim dsConnections As New DataSet
        ' IP is made the table's primary key so that Rows.Contains can look up the integer form of
        ' an address.
        Dim KEY(0) As DataColumn
        Dim dsSystem As New DataSet
        Dim SharedIP As Boolean = True

        ' Both tables are reloaded on every call, which happens once per inserted domain, so
        ' connections added for earlier domains are already in the data.
        daConnectionsDestination.Fill(dsConnections)
        daSystemOrigin.Fill(dsSystem)
        KEY(0) = dsConnections.Tables("Connections").Columns("IP")
        dsConnections.Tables("Connections").PrimaryKey = KEY

        'Does Connections Exist.
        If Not (DomainRow("IP") Is DBNull.Value OrElse DomainRow("IP") = "") Then
            ' The first domain with a given IP creates the record; later domains with the same IP
            ' find it and skip it. An IP that converts to 0 is skipped.
            If IPtoInt32(CType(DomainRow("IP"), String)) <> 0 AndAlso dsConnections.Tables("Connections").Rows.Contains(IPtoInt32(CType(DomainRow("IP"), String))) = False Then
                Dim StringIPAddr As String
                'Query original table to see if this domains IP has been added before or to make sure we did it correctly.
                SharedIP = False
                StringIPAddr = DomainRow("IP").ToString.Trim
                'Search Original Domainss Table to see if we find any matcheds
                For Each dr As DataRow In Domains.Rows
                    If Not dr.Equals(DomainRow) AndAlso dr("IP").ToString = StringIPAddr Then
                        SharedIP = True
                    End If
                Next
                ' For a shared IP, DefaultDomainID is 0 and the display name comes from the source
                ' System table. Otherwise the record uses this domain's own name and new ID.
                If SharedIP = True Then
                    Dim drNewConn As DataRow = dsConnections.Tables("Connections").NewRow
                    drNewConn("IP") = IPtoInt32(CType(DomainRow("IP"), String))
                    Try
                        ' If the System table is missing or empty, Rows(0) throws and the
                        ' placeholder host name is used instead.
                        drNewConn("DisplayDomain") = dsSystem.Tables("System").Rows(0)("Host")
                    Catch
                        drNewConn("DisplayDomain") = "defaultHostName.com"
                    End Try
                    drNewConn("DefaultDomainID") = 0
                    dsConnections.Tables("Connections").Rows.Add(drNewConn)
                    ' The connection is saved before AddServicePorts adds the SMTP, POP3 and IMAP
                    ' rows for the same integer IP.
                    daConnectionsDestination.Update(dsConnections)
                    AddServicePorts(IPtoInt32(CType(DomainRow("IP"), String)))
                    SharedIP = False
                Else
                    Dim drNewConn As DataRow = dsConnections.Tables("Connections").NewRow
                    drNewConn("IP") = IPtoInt32(CType(DomainRow("IP"), String))
                    drNewConn("DisplayDomain") = DomainRow("Name")
                    drNewConn("DefaultDomainID") = NewDomainID
                    dsConnections.Tables("Connections").Rows.Add(drNewConn)
                    daConnectionsDestination.Update(dsConnections)
                    AddServicePorts(IPtoInt32(CType(DomainRow("IP"), String)))
                    SharedIP = False
                End If
            End If
        End If
        dsConnections = Nothing
        dsSystem = Nothing

    End Sub

    ''' <summary>
    ''' Turns a dotted address into an Int32 with the octets reversed, so the first octet becomes
    ''' the lowest byte. Any parse failure returns 0.
    ''' </summary>
    Public Function IPtoInt32(ByVal IP As String) As Integer
        ' Fewer than four parts makes IpParts(3) throw, and the function returns 0. Extra parts
        ' are ignored, so "1.2.3.4.5" is read as 1.2.3.4.
        Dim IpParts As String() = IP.Split("."c)
        Dim actIp(3) As Byte
        Dim hexString As String
        Try

            ' Extract parts from the input Ip
            actIp(0) = CType(IpParts(3), Byte)
            actIp(1) = CType(IpParts(2), Byte)
            actIp(2) = CType(IpParts(1), Byte)
            actIp(3) = CType(IpParts(0), Byte)


            ' Convert each part to an hex. string value
            hexString = "&H" & actIp(0).ToString("x2") & _
                        actIp(1).ToString("x2") & _
                        actIp(2).ToString("x2") & _
                        actIp(3).ToString("x2")
        Catch
            Return 0
        End Try
        Try
            ' Convert the hex string to a number
            Return CType(Val(hexString), Int32)
        Catch
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Adds three service-port rows (SMTP, POP3, IMAP, as the comments label them) for one IP and
    ''' saves them with a single Update.
    ''' </summary>
    Public Sub AddServicePorts(ByVal IP As Int32)
        Dim dtServicePorts As New DataTable
        Dim dtrSmtp As DataRow
        Dim dtrPop3 As DataRow
        Dim dtrImap As DataRow
        ' The table is filled so that NewRow returns rows with the destination schema.
        daServicePortsDestination.Fill(dtServicePorts)
        dtrSmtp = dtServicePorts.NewRow
        dtrPop3 = dtServicePorts.NewRow
        dtrImap = dtServicePorts.NewRow
        'Add smtp

        dtrSmtp("IP") = IP
        ' The service type codes follow the labels in the comments: 1 for SMTP, 2 for POP, 3 for
        ' IMAP.
        dtrSmtp("ServiceType") = 1
        dtrSmtp("Port") = 0
        ' All three services get the same values: Port 0, LowWaterMark 50, HighWaterMark 200 and
        ' StepRate 10.
        dtrSmtp("LowWaterMark") = 50
        dtrSmtp("HighWaterMark") = 200
        dtrSmtp("StepRate") = 10

        'Add pop
        dtrPop3("IP") = IP
        dtrPop3("ServiceType") = 2
        dtrPop3("Port") = 0
        dtrPop3("LowWaterMark") = 50
        dtrPop3("HighWaterMark") = 200
        dtrPop3("StepRate") = 10

        'Add Imap
        dtrImap("IP") = IP
        dtrImap("ServiceType") = 3
        dtrImap("Port") = 0
        dtrImap("LowWaterMark") = 50
        dtrImap("HighWaterMark") = 200
        dtrImap("StepRate") = 10

        dtServicePorts.Rows.Add(dtrSmtp)
        dtServicePorts.Rows.Add(dtrPop3)
        dtServicePorts.Rows.Add(dtrImap)
        ' A single Update sends all three inserts. A failure here is not caught, so it passes back
        ' through ConvertIPs into DoConvert.
        daServicePortsDestination.Update(dtServicePorts)

    End Sub


End Class
