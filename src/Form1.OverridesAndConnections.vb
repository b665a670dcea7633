' Copies IP addresses from the origin's smtpoverride and orbsoverride tables into the destination
' global-block table, turning each dotted address into per-octet low/high bounds. It also switches
' the credential text boxes off when Windows authentication is chosen, and builds the origin and
' destination connection strings from the form's text boxes. The SQL-login origin builder also
' opens the origin connection. The other three builders only set the string.
Option Strict On
Imports System
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Data.SqlTypes
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Pairs a user's ID in the old data with the ID it gets in the new data.
    ''' </summary>
    Private Structure UserIds
        Dim OldUserID As Integer
        Dim NewUserID As Integer
    End Structure
    Private Structure DomainIds
        Dim OldDomainID As Integer
        Dim NewDomainID As Integer
    End Structure
    
    ''' <summary>
    ''' Writes the smtpoverride addresses as NoAuth rules, then the orbsoverride addresses as
    ''' NoOpenRelayCheck rules.
    ''' </summary>
    Sub SmtpOrbOverrides()
        Dim dtSmtpOverride As New DataTable
        Dim dtOrbs As New DataTable
        Dim dtGlobalBlocks As New DataTable
        ' The counter runs on across both passes. Three smtpoverride addresses get Sequence 0 to 2,
        ' and the orbsoverride addresses go on from 3.
        Dim intSequence As Integer = 0
        Dim Row As DataRow
        Dim Line As String
        Dim Temparray(3) As String
        Dim Row2 As DataRow
        Dim Line2 As String
        Dim Temparray2(3) As String

        daSmtpOverrideOrigin.Fill(dtSmtpOverride)
        daOrbsOrigin.Fill(dtOrbs)
        ' Filling from the destination gives dtGlobalBlocks the destination's columns, so NewRow
        ' has Sequence, IP1Lo and the rest. Rows loaded here stay unchanged, so Update sends only
        ' the rows added below.
        daGlobalBlocksDestination.Fill(dtGlobalBlocks)

       
        For Each Row In dtSmtpOverride.Rows
            Line = CType(Row.Item("IP"), String)
            Temparray = Line.Split("."c)
            Dim drGlobalBlocks As DataRow
            drGlobalBlocks = dtGlobalBlocks.NewRow
            drGlobalBlocks.Item("Sequence") = intSequence
            drGlobalBlocks.Item("IP1Lo") = Temparray(0)
            drGlobalBlocks.Item("IP1Hi") = Temparray(0)
            drGlobalBlocks.Item("IP2Lo") = Temparray(1)
            drGlobalBlocks.Item("IP2Hi") = Temparray(1)
            drGlobalBlocks.Item("IP3Lo") = Temparray(2)
            drGlobalBlocks.Item("IP3Hi") = Temparray(2)
            If CType(Temparray(3), Double) = 0 Then
                drGlobalBlocks.Item("IP4Lo") = 0
                drGlobalBlocks.Item("IP4Hi") = 255
            Else
                drGlobalBlocks.Item("IP4Lo") = Temparray(3)
                drGlobalBlocks.Item("IP4Hi") = Temparray(3)
            End If
            drGlobalBlocks.Item("Banned") = 0
            drGlobalBlocks.Item("NoOpenRelayCheck") = 0
            drGlobalBlocks.Item("AllowRelay") = 0
            drGlobalBlocks.Item("LocalOnly") = 0
            drGlobalBlocks.Item("KnownIP") = 0
            drGlobalBlocks.Item("NoAuth") = 1
            dtGlobalBlocks.Rows.Add(drGlobalBlocks)
            ' Updating inside the loop writes each row as soon as it is added. If a later row
            ' fails, the rows already written stay in the destination.
            daGlobalBlocksDestination.Update(dtGlobalBlocks)
            intSequence = intSequence + 1
        Next

        ' The orbsoverride addresses. Only NoOpenRelayCheck and NoAuth differ from the first pass.
        For Each Row2 In dtOrbs.Rows
            Line2 = CType(Row2.Item("IP"), String)
            Temparray2 = Line2.Split("."c)
            Dim drGlobalBlocks As DataRow
            drGlobalBlocks = dtGlobalBlocks.NewRow
            drGlobalBlocks.Item("Sequence") = intSequence
            drGlobalBlocks.Item("IP1Lo") = Temparray2(0)
            drGlobalBlocks.Item("IP1Hi") = Temparray2(0)
            drGlobalBlocks.Item("IP2Lo") = Temparray2(1)
            drGlobalBlocks.Item("IP2Hi") = Temparray2(1)
            drGlobalBlocks.Item("IP3Lo") = Temparray2(2)
            drGlobalBlocks.Item("IP3Hi") = Temparray2(2)
            If CType(Temparray2(3), Double) = 0 Then
                drGlobalBlocks.Item("IP4Lo") = 0
                drGlobalBlocks.Item("IP4Hi") = 255
            Else
                drGlobalBlocks.Item("IP4Lo") = Temparray2(3)
                drGlobalBlocks.Item("IP4Hi") = Temparray2(3)
            End If
            drGlobalBlocks.Item("Banned") = 0
            drGlobalBlocks.Item("NoOpenRelayCheck") = 1
            drGlobalBlocks.Item("AllowRelay") = 0
            drGlobalBlocks.Item("LocalOnly") = 0
            drGlobalBlocks.Item("KnownIP") = 0
            drGlobalBlocks.Item("NoAuth") = 0
            dtGlobalBlocks.Rows.Add(drGlobalBlocks)
            daGlobalBlocksDestination.Update(dtGlobalBlocks)
            intSequence = intSequence + 1
        Next

    End Sub




    ''' <summary>
    ''' With Windows authentication the user name and password are not placed in the origin string,
    ''' so their boxes are disabled. Unchecking the box turns them back on.
    ''' </summary>
    Private Sub CheckBoxNTAuth_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxNTAuth.CheckedChanged
        If CheckBoxNTAuth.Checked Then
            txtSAPass.Enabled = False
            txtUserName.Enabled = False
        Else
            txtSAPass.Enabled = True
            txtUserName.Enabled = True
        End If


    End Sub

    ''' <summary>
    ''' Does the same for the destination's user name and password boxes.
    ''' </summary>
    Private Sub CheckBoxNTAuthDest_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxNTAuthDest.CheckedChanged
        If CheckBoxNTAuthDest.Checked Then
            txtDestUserName.Enabled = False
            txtLocalPassword.Enabled = False
        Else
            txtDestUserName.Enabled = True
            txtLocalPassword.Enabled = True
        End If

    End Sub
    Private Sub BuildSourceSQLConnectStringNT()
        ' Uses SQLOLEDB with Integrated Security=SSPI, so the current Windows account is sent in
        ' place of a user name and password.
        ConnectionOrigin.ConnectionString = "Provider=SQLOLEDB;;" & "Initial Catalog=" & txtDB.Text & ";Data Source=" & txtHost.Text & ";Integrated Security=SSPI;"
    End Sub
    ''' <summary>
    ''' Builds a SQL-login string, and dbmssocn chooses TCP/IP. This builder also opens the
    ''' connection. On failure it shows the exception text, and the connection stays closed.
    ''' </summary>
    Private Sub BuildSourceSQLConnectString()
        ConnectionOrigin.ConnectionString = "Data Source=" & txtHost.Text & ";Trusted_Connection=false;" & _
        "User ID=" & txtUserName.Text & ";Password=" & txtSAPass.Text & ";Provider=SQLOLEDB;" & _
        "Initial Catalog=" & txtDB.Text & ";Network Library = dbmssocn;"
        Try
            ConnectionOrigin.Open()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub
    Private Sub BuildDestSQLConnectStringNT()
        ' Unlike the origin strings, this one has no Provider keyword.
        ConnectionDestination.ConnectionString = "Initial Catalog=" & txtDestDBName.Text & ";Data Source=" & txtDestHost.Text & ";Integrated Security=SSPI;"
    End Sub
    Private Sub BuildDestSQLConnectString()

        ' The password and user name come from the destination boxes. This builder does not open
        ' the destination connection.
        ConnectionDestination.ConnectionString = "Trusted_Connection=false;" & "Password=" & txtLocalPassword.Text & _
        ";User ID=" & txtDestUserName.Text & ";Initial Catalog=" & txtDestDBName.Text & ";Data Source=" & txtDestHost.Text & ";"
    End Sub


End Class
