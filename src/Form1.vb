' Declares the main Windows Forms window, whose fields pair OleDb data adapters and commands named
' for an origin side with SqlClient data adapters and commands named for a destination side. The
' same fields also hold the text boxes, check boxes, radio buttons, status bar and buttons that
' collect connection settings. The class is Partial, so other parts of Form1 can add setup and
' event handlers to these same fields. Control enters through the shared Main, which creates one
' Form1 and runs the message loop on it.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these components' events, and Friend exposes each
    ''' field to any code in the same assembly.
    ''' </summary>
    Friend WithEvents OleDbSelectCommand8 As System.Data.OleDb.OleDbCommand
    ''' <summary>
    ''' Origin adapters use the OleDb provider, which can read any source reachable through an OleDb
    ''' driver, while the destination adapters use SqlClient, which only talks to SQL Server.
    ''' </summary>
    Friend WithEvents daSmtpOverrideOrigin As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents SqlSelectCommand5 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand8 As System.Data.SqlClient.SqlCommand
    Friend WithEvents daGlobalBlocksDestination As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents CheckBoxNTAuth As System.Windows.Forms.CheckBox
    Friend WithEvents OleDbSelectCommand7 As System.Data.OleDb.OleDbCommand
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtDestUserName As System.Windows.Forms.TextBox
    Friend WithEvents daOrbsOrigin As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtDestDBName As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents SqlInsertCommand7 As System.Data.SqlClient.SqlCommand
    Friend WithEvents txtDestHost As System.Windows.Forms.TextBox
    Friend WithEvents CheckBoxNTAuthDest As System.Windows.Forms.CheckBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents SqlSelectCommand3 As System.Data.SqlClient.SqlCommand
    Friend WithEvents daAdminListOrigin As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbSelectCommand9 As System.Data.OleDb.OleDbCommand
    Friend WithEvents daAdminListDestination As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents daServicePortsDestination As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand7 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand9 As System.Data.SqlClient.SqlCommand
    Friend WithEvents OleDbSelectCommand6 As System.Data.OleDb.OleDbCommand
    Friend WithEvents daSystemOrigin As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents SqlDeleteCommand4 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand4 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand6 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents daConnectionsDestination As System.Data.SqlClient.SqlDataAdapter
    ''' <summary>
    ''' A SqlClient command can only run on a SqlConnection and an OleDb command only on an
    ''' OleDbConnection, so each adapter's commands must stay on the connection of their own
    ''' provider.
    ''' </summary>
    Friend WithEvents ConnectionDestination As System.Data.SqlClient.SqlConnection
    Friend WithEvents txtLocalPassword As System.Windows.Forms.TextBox
    Friend WithEvents daDomainsDestination As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents OleDbSelectCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents daUsersOrigin As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents daUserAliasOrigin As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbSelectCommand2 As System.Data.OleDb.OleDbCommand
    Friend WithEvents daDomainsOrigin As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents ConnectionOrigin As System.Data.OleDb.OleDbConnection
    Friend WithEvents txtSAPass As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    ''' <summary>
    ''' Radio buttons that share one parent container are mutually exclusive, so checking one of
    ''' these clears the other only while both sit in the same container.
    ''' </summary>
    Friend WithEvents radioAccess As System.Windows.Forms.RadioButton
    Friend WithEvents radioSQL As System.Windows.Forms.RadioButton
    Friend WithEvents txtHost As System.Windows.Forms.TextBox
    Friend WithEvents txtPath As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnConvert As System.Windows.Forms.Button
    Friend WithEvents daDomainAliasOrigin As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents daUsersDestination As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlDeleteCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand3 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand4 As System.Data.SqlClient.SqlCommand
    Friend WithEvents daDomainAliasDestination As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlDeleteCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand6 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand3 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand3 As System.Data.SqlClient.SqlCommand
    Friend WithEvents OleDbSelectCommand5 As System.Data.OleDb.OleDbCommand
    Friend WithEvents SqlInsertCommand4 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand8 As System.Data.SqlClient.SqlCommand
    Friend WithEvents daForwardsDestination As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlInsertCommand5 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand10 As System.Data.SqlClient.SqlCommand
    Friend WithEvents daUserAliasDestination As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents OleDbSelectCommand3 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbSelectCommand4 As System.Data.OleDb.OleDbCommand
    Friend WithEvents daForwardsOrigin As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents txtDB As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtUserName As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    ''' <summary>
    ''' Held as an IContainer so that a single Dispose call can release every non-visual component
    ''' added to it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
#End Region

    ''' <summary>
    ''' A Visual Basic Collection is one-based, and its string keys are matched without regard to
    ''' case. Adding a key that is already present throws an ArgumentException. These fields have no
    ''' initializer, so they are Nothing until assigned, and any use before that raises a
    ''' NullReferenceException.
    ''' </summary>
    Private DomainIDList As Collection
    Private UserIDList As Collection

    ''' <summary>
    ''' Windows Forms controls and the OLE features they use require a single-threaded apartment,
    ''' which this attribute sets for the entry thread.
    ''' </summary>
    <STAThread()> Public Shared Sub Main()
        ' Application.Run shows the form and blocks in its message loop until that form closes,
        ' after which Main returns and the process ends.
        Application.Run(New Form1)
    End Sub

End Class
