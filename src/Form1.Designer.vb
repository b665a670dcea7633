Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.btnConvert = New System.Windows.Forms.Button
        Me.ConnectionDestination = New System.Data.SqlClient.SqlConnection
        Me.daDomainsDestination = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlSelectCommand2 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand
        Me.daUsersDestination = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlDeleteCommand2 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand3 = New System.Data.SqlClient.SqlCommand
        Me.SqlSelectCommand4 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand2 = New System.Data.SqlClient.SqlCommand
        Me.daDomainAliasDestination = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlDeleteCommand3 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand2 = New System.Data.SqlClient.SqlCommand
        Me.SqlSelectCommand6 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand3 = New System.Data.SqlClient.SqlCommand
        Me.daForwardsDestination = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlInsertCommand4 = New System.Data.SqlClient.SqlCommand
        Me.SqlSelectCommand8 = New System.Data.SqlClient.SqlCommand
        Me.daUserAliasDestination = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlInsertCommand5 = New System.Data.SqlClient.SqlCommand
        Me.SqlSelectCommand10 = New System.Data.SqlClient.SqlCommand
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtHost = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.CheckBoxNTAuth = New System.Windows.Forms.CheckBox
        Me.txtUserName = New System.Windows.Forms.TextBox
        Me.txtDB = New System.Windows.Forms.TextBox
        Me.txtSAPass = New System.Windows.Forms.TextBox
        Me.txtPath = New System.Windows.Forms.TextBox
        Me.radioAccess = New System.Windows.Forms.RadioButton
        Me.radioSQL = New System.Windows.Forms.RadioButton
        Me.btnCancel = New System.Windows.Forms.Button
        Me.ConnectionOrigin = New System.Data.OleDb.OleDbConnection
        Me.daDomainsOrigin = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbSelectCommand1 = New System.Data.OleDb.OleDbCommand
        Me.daUsersOrigin = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbSelectCommand2 = New System.Data.OleDb.OleDbCommand
        Me.daDomainAliasOrigin = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbSelectCommand3 = New System.Data.OleDb.OleDbCommand
        Me.daForwardsOrigin = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbSelectCommand4 = New System.Data.OleDb.OleDbCommand
        Me.daUserAliasOrigin = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbSelectCommand5 = New System.Data.OleDb.OleDbCommand
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtLocalPassword = New System.Windows.Forms.TextBox
        Me.daConnectionsDestination = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlDeleteCommand4 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand6 = New System.Data.SqlClient.SqlCommand
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand4 = New System.Data.SqlClient.SqlCommand
        Me.daSystemOrigin = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbSelectCommand6 = New System.Data.OleDb.OleDbCommand
        Me.daServicePortsDestination = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlInsertCommand7 = New System.Data.SqlClient.SqlCommand
        Me.SqlSelectCommand3 = New System.Data.SqlClient.SqlCommand
        Me.daOrbsOrigin = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbSelectCommand7 = New System.Data.OleDb.OleDbCommand
        Me.daSmtpOverrideOrigin = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbSelectCommand8 = New System.Data.OleDb.OleDbCommand
        Me.daGlobalBlocksDestination = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlInsertCommand8 = New System.Data.SqlClient.SqlCommand
        Me.SqlSelectCommand5 = New System.Data.SqlClient.SqlCommand
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.CheckBoxNTAuthDest = New System.Windows.Forms.CheckBox
        Me.txtDestHost = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtDestDBName = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtDestUserName = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.StatusBar1 = New System.Windows.Forms.StatusBar
        Me.daAdminListOrigin = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbSelectCommand9 = New System.Data.OleDb.OleDbCommand
        Me.daAdminListDestination = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlInsertCommand9 = New System.Data.SqlClient.SqlCommand
        Me.SqlSelectCommand7 = New System.Data.SqlClient.SqlCommand
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnConvert
        '
        Me.btnConvert.Location = New System.Drawing.Point(552, 264)
        Me.btnConvert.Name = "btnConvert"
        Me.btnConvert.TabIndex = 2
        Me.btnConvert.Text = "Convert"
        '
        'ConnectionDestination
        '
        Me.ConnectionDestination.ConnectionString = "Password=YOUR_PASSWORD;User ID=sa;Initial Catalog=MailMax5;Data Source=127.0.0.1\VSDOTNET;"
        '
        'daDomainsDestination
        '
        Me.daDomainsDestination.DeleteCommand = Me.SqlDeleteCommand1
        Me.daDomainsDestination.InsertCommand = Me.SqlInsertCommand1
        Me.daDomainsDestination.SelectCommand = Me.SqlSelectCommand2
        Me.daDomainsDestination.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Domains", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ID", "ID"), New System.Data.Common.DataColumnMapping("DomainName", "DomainName"), New System.Data.Common.DataColumnMapping("Dir", "Dir"), New System.Data.Common.DataColumnMapping("AccountLimit", "AccountLimit"), New System.Data.Common.DataColumnMapping("DomainType", "DomainType"), New System.Data.Common.DataColumnMapping("DeliveryAddress", "DeliveryAddress"), New System.Data.Common.DataColumnMapping("SmartHosting", "SmartHosting"), New System.Data.Common.DataColumnMapping("SmartHostAddress", "SmartHostAddress"), New System.Data.Common.DataColumnMapping("DefaultDiskLimit", "DefaultDiskLimit"), New System.Data.Common.DataColumnMapping("SendLimitMessages", "SendLimitMessages"), New System.Data.Common.DataColumnMapping("SendLimitBytes", "SendLimitBytes"), New System.Data.Common.DataColumnMapping("DisableSMTPFlag", "DisableSMTPFlag"), New System.Data.Common.DataColumnMapping("DisablePop3Flag", "DisablePop3Flag"), New System.Data.Common.DataColumnMapping("DisableImap4Flag", "DisableImap4Flag"), New System.Data.Common.DataColumnMapping("HousekeepingType", "HousekeepingType"), New System.Data.Common.DataColumnMapping("HousekeepingThresh", "HousekeepingThresh"), New System.Data.Common.DataColumnMapping("CatchAll", "CatchAll"), New System.Data.Common.DataColumnMapping("OverlimitNotice", "OverlimitNotice"), New System.Data.Common.DataColumnMapping("Overlimit", "Overlimit"), New System.Data.Common.DataColumnMapping("BlankPasswordSetting", "BlankPasswordSetting"), New System.Data.Common.DataColumnMapping("Expr1", "Expr1"), New System.Data.Common.DataColumnMapping("Expr2", "Expr2"), New System.Data.Common.DataColumnMapping("Expr3", "Expr3"), New System.Data.Common.DataColumnMapping("Expr4", "Expr4"), New System.Data.Common.DataColumnMapping("Expr5", "Expr5"), New System.Data.Common.DataColumnMapping("Expr6", "Expr6"), New System.Data.Common.DataColumnMapping("Expr7", "Expr7"), New System.Data.Common.DataColumnMapping("Expr8", "Expr8"), New System.Data.Common.DataColumnMapping("Expr9", "Expr9"), New System.Data.Common.DataColumnMapping("Expr10", "Expr10"), New System.Data.Common.DataColumnMapping("Expr11", "Expr11"), New System.Data.Common.DataColumnMapping("Expr12", "Expr12"), New System.Data.Common.DataColumnMapping("Expr13", "Expr13"), New System.Data.Common.DataColumnMapping("Expr14", "Expr14"), New System.Data.Common.DataColumnMapping("Expr15", "Expr15"), New System.Data.Common.DataColumnMapping("Expr16", "Expr16"), New System.Data.Common.DataColumnMapping("Expr17", "Expr17"), New System.Data.Common.DataColumnMapping("Expr18", "Expr18"), New System.Data.Common.DataColumnMapping("Expr19", "Expr19"), New System.Data.Common.DataColumnMapping("Expr20", "Expr20")})})
        Me.daDomainsDestination.UpdateCommand = Me.SqlUpdateCommand1
        '
        'SqlDeleteCommand1
        '
        Me.SqlDeleteCommand1.CommandText = "DELETE FROM Domains WHERE (ID = @Original_ID) AND (SendLimitMessages = @Original_SendLimitMessages) AND (SendLimitBytes = @Original_SendLimitBytes) AND (DisableSMTPFlag = @Original_DisableSMTPFlag) AND (DisablePop3Flag = @Original_DisablePop3Flag) AND (DisableImap4Flag = @Original_DisableImap4Flag) AND (HousekeepingType = @Original_HousekeepingType) AND (HousekeepingThresh = @Original_HousekeepingThresh) AND (CatchAll = @Original_CatchAll) AND (OverlimitNotice = @Original_OverlimitNotice) AND (Overlimit = @Original_Overlimit) AND (DomainName = @Original_DomainName) AND (BlankPasswordSetting = @Original_BlankPasswordSetting) AND (Dir = @Original_Dir OR @Original_Dir IS NULL AND Dir IS NULL) AND (AccountLimit = @Original_AccountLimit) AND (DomainType = @Original_DomainType) AND (DeliveryAddress = @Original_DeliveryAddress OR @Original_DeliveryAddress IS NULL AND DeliveryAddress IS NULL) AND (SmartHosting = @Original_SmartHosting) AND (SmartHostAddress = @Original_SmartHostAddress OR @Original_SmartHostAddress IS NULL AND SmartHostAddress IS NULL) AND (DefaultDiskLimit = @Original_DefaultDiskLimit) AND (AccountLimit = @Original_Expr3) AND (BlankPasswordSetting = @Original_Expr20) AND (CatchAll = @Original_Expr17) AND (DefaultDiskLimit = @Original_Expr9) AND (DeliveryAddress = @Original_Expr6 OR @Original_Expr6 IS NULL AND DeliveryAddress IS NULL) AND (Dir = @Original_Expr2 OR @Original_Expr2 IS NULL AND Dir IS NULL) AND (DisableImap4Flag = @Original_Expr14) AND (DisablePop3Flag = @Original_Expr13) AND (DisableSMTPFlag = @Original_Expr12) AND (DomainName = @Original_Expr1) AND (DomainType = @Original_Expr5) AND (HousekeepingThresh = @Original_Expr16) AND (HousekeepingType = @Original_Expr15) AND (Overlimit = @Original_Expr19) AND (OverlimitNotice = @Original_Expr18) AND (SendLimitBytes = @Original_Expr11) AND (SendLimitMessages = @Original_Expr10) AND (SmartHostAddress = @Original_Expr8 OR @Original_Expr8 IS NULL AND SmartHostAddress IS NULL) AND (SmartHosting = @Original_Expr7)"
        Me.SqlDeleteCommand1.Connection = Me.ConnectionDestination
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SendLimitMessages", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SendLimitMessages", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SendLimitBytes", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SendLimitBytes", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DisableSMTPFlag", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DisableSMTPFlag", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DisablePop3Flag", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DisablePop3Flag", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DisableImap4Flag", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DisableImap4Flag", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_HousekeepingType", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "HousekeepingType", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_HousekeepingThresh", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "HousekeepingThresh", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CatchAll", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CatchAll", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_OverlimitNotice", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OverlimitNotice", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Overlimit", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Overlimit", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DomainName", System.Data.SqlDbType.NVarChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DomainName", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BlankPasswordSetting", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BlankPasswordSetting", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Dir", System.Data.SqlDbType.NVarChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Dir", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AccountLimit", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AccountLimit", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DomainType", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DomainType", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DeliveryAddress", System.Data.SqlDbType.NVarChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DeliveryAddress", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SmartHosting", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SmartHosting", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SmartHostAddress", System.Data.SqlDbType.NVarChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SmartHostAddress", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DefaultDiskLimit", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DefaultDiskLimit", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Expr3", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AccountLimit", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Expr20", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BlankPasswordSetting", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Expr17", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CatchAll", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Expr9", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DefaultDiskLimit", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Expr6", System.Data.SqlDbType.NVarChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DeliveryAddress", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Expr2", System.Data.SqlDbType.NVarChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Dir", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Expr14", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DisableImap4Flag", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Expr13", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DisablePop3Flag", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Expr12", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DisableSMTPFlag", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Expr1", System.Data.SqlDbType.NVarChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DomainName", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Expr5", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DomainType", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Expr16", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "HousekeepingThresh", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Expr15", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "HousekeepingType", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Expr19", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Overlimit", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Expr18", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OverlimitNotice", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Expr11", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SendLimitBytes", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Expr10", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SendLimitMessages", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Expr8", System.Data.SqlDbType.NVarChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SmartHostAddress", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Expr7", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SmartHosting", System.Data.DataRowVersion.Original, Nothing))
        '
        'SqlInsertCommand1
        '
        Me.SqlInsertCommand1.CommandText = "INSERT INTO Domains(DomainName, Dir, AccountLimit, DomainType, DeliveryAddress, SmartHosting, SmartHostAddress, DefaultDiskLimit, SendLimitMessages, SendLimitBytes, DisableSMTPFlag, DisablePop3Flag, DisableImap4Flag, HousekeepingType, HousekeepingThresh, CatchAll, OverlimitNotice, Overlimit, BlankPasswordSetting) VALUES (@DomainName, @Dir, @AccountLimit, @DomainType, @DeliveryAddress, @SmartHosting, @SmartHostAddress, @DefaultDiskLimit, @SendLimitMessages, @SendLimitBytes, @DisableSMTPFlag, @DisablePop3Flag, @DisableImap4Flag, @HousekeepingType, @HousekeepingThresh, @CatchAll, @OverlimitNotice, @Overlimit, @BlankPasswordSetting); SELECT DomainName AS Expr1, Dir AS Expr2, AccountLimit AS Expr3, ID AS Expr4, DomainType AS Expr5, DeliveryAddress AS Expr6, SmartHosting AS Expr7, SmartHostAddress AS Expr8, DefaultDiskLimit AS Expr9, SendLimitMessages AS Expr10, SendLimitBytes AS Expr11, DisableSMTPFlag AS Expr12, DisablePop3Flag AS Expr13, DisableImap4Flag AS Expr14, HousekeepingType AS Expr15, HousekeepingThresh AS Expr16, CatchAll AS Expr17, OverlimitNotice AS Expr18, Overlimit AS Expr19, BlankPasswordSetting AS Expr20, ID, DomainName, Dir, AccountLimit, DomainType, DeliveryAddress, SmartHosting, SmartHostAddress, DefaultDiskLimit, SendLimitMessages, SendLimitBytes, DisableSMTPFlag, DisablePop3Flag, DisableImap4Flag, HousekeepingType, HousekeepingThresh, CatchAll, OverlimitNotice, Overlimit, BlankPasswordSetting FROM Domains Domains WHERE (ID = @@IDENTITY) AND (ID = @@IDENTITY)"
        Me.SqlInsertCommand1.Connection = Me.ConnectionDestination
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DomainName", System.Data.SqlDbType.NVarChar, 255, "DomainName"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Dir", System.Data.SqlDbType.NVarChar, 255, "Dir"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AccountLimit", System.Data.SqlDbType.Int, 4, "AccountLimit"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DomainType", System.Data.SqlDbType.TinyInt, 1, "DomainType"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DeliveryAddress", System.Data.SqlDbType.NVarChar, 255, "DeliveryAddress"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SmartHosting", System.Data.SqlDbType.TinyInt, 1, "SmartHosting"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SmartHostAddress", System.Data.SqlDbType.NVarChar, 255, "SmartHostAddress"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DefaultDiskLimit", System.Data.SqlDbType.Int, 4, "DefaultDiskLimit"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SendLimitMessages", System.Data.SqlDbType.Int, 4, "SendLimitMessages"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SendLimitBytes", System.Data.SqlDbType.Int, 4, "SendLimitBytes"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DisableSMTPFlag", System.Data.SqlDbType.Bit, 1, "DisableSMTPFlag"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DisablePop3Flag", System.Data.SqlDbType.Bit, 1, "DisablePop3Flag"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DisableImap4Flag", System.Data.SqlDbType.Bit, 1, "DisableImap4Flag"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@HousekeepingType", System.Data.SqlDbType.TinyInt, 1, "HousekeepingType"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@HousekeepingThresh", System.Data.SqlDbType.Int, 4, "HousekeepingThresh"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CatchAll", System.Data.SqlDbType.Int, 4, "CatchAll"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@OverlimitNotice", System.Data.SqlDbType.TinyInt, 1, "OverlimitNotice"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Overlimit", System.Data.SqlDbType.Int, 4, "Overlimit"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BlankPasswordSetting", System.Data.SqlDbType.TinyInt, 1, "BlankPasswordSetting"))
        '
        'SqlSelectCommand2
        '
        Me.SqlSelectCommand2.CommandText = "SELECT DomainName AS Expr1, Dir AS Expr2, AccountLimit AS Expr3, ID AS Expr4, DomainType AS Expr5, DeliveryAddress AS Expr6, SmartHosting AS Expr7, SmartHostAddress AS Expr8, DefaultDiskLimit AS Expr9, SendLimitMessages AS Expr10, SendLimitBytes AS Expr11, DisableSMTPFlag AS Expr12, DisablePop3Flag AS Expr13, DisableImap4Flag AS Expr14, HousekeepingType AS Expr15, HousekeepingThresh AS Expr16, CatchAll AS Expr17, OverlimitNotice AS Expr18, Overlimit AS Expr19, BlankPasswordSetting AS Expr20, ID, DomainName, Dir, AccountLimit, DomainType, DeliveryAddress, SmartHosting, SmartHostAddress, DefaultDiskLimit, SendLimitMessages, SendLimitBytes, DisableSMTPFlag, DisablePop3Flag, DisableImap4Flag, HousekeepingType, HousekeepingThresh, CatchAll, OverlimitNotice, Overlimit, BlankPasswordSetting FROM Domains Domains"
        Me.SqlSelectCommand2.Connection = Me.ConnectionDestination
        '
        'SqlUpdateCommand1
        '
        Me.SqlUpdateCommand1.CommandText = "UPDATE Domains SET DomainName = @DomainName, Dir = @Dir, AccountLimit = @AccountLimit, DomainType = @DomainType, DeliveryAddress = @DeliveryAddress, SmartHosting = @SmartHosting, SmartHostAddress = @SmartHostAddress, DefaultDiskLimit = @DefaultDiskLimit, SendLimitMessages = @SendLimitMessages, SendLimitBytes = @SendLimitBytes, DisableSMTPFlag = @DisableSMTPFlag, DisablePop3Flag = @DisablePop3Flag, DisableImap4Flag = @DisableImap4Flag, HousekeepingType = @HousekeepingType, HousekeepingThresh = @HousekeepingThresh, CatchAll = @CatchAll, OverlimitNotice = @OverlimitNotice, Overlimit = @Overlimit, BlankPasswordSetting = @BlankPasswordSetting WHERE (ID = @Original_ID) AND (SendLimitMessages = @Original_SendLimitMessages) AND (SendLimitBytes = @Original_SendLimitBytes) AND (DisableSMTPFlag = @Original_DisableSMTPFlag) AND (DisablePop3Flag = @Original_DisablePop3Flag) AND (DisableImap4Flag = @Original_DisableImap4Flag) AND (HousekeepingType = @Original_HousekeepingType) AND (HousekeepingThresh = @Original_HousekeepingThresh) AND (CatchAll = @Original_CatchAll) AND (OverlimitNotice = @Original_OverlimitNotice) AND (Overlimit = @Original_Overlimit) AND (DomainName = @Original_DomainName) AND (BlankPasswordSetting = @Original_BlankPasswordSetting) AND (Dir = @Original_Dir OR @Original_Dir IS NULL AND Dir IS NULL) AND (AccountLimit = @Original_AccountLimit) AND (DomainType = @Original_DomainType) AND (DeliveryAddress = @Original_DeliveryAddress OR @Original_DeliveryAddress IS NULL AND DeliveryAddress IS NULL) AND (SmartHosting = @Original_SmartHosting) AND (SmartHostAddress = @Original_SmartHostAddress OR @Original_SmartHostAddress IS NULL AND SmartHostAddress IS NULL) AND (DefaultDiskLimit = @Original_DefaultDiskLimit) AND (AccountLimit = @Original_Expr3) AND (BlankPasswordSetting = @Original_Expr20) AND (CatchAll = @Original_Expr17) AND (DefaultDiskLimit = @Original_Expr9) AND (DeliveryAddress = @Original_Expr6 OR @Original_Expr6 IS NULL AND DeliveryAddress IS NULL) AND (Dir = @Original_Expr2 OR @Original_Expr2 IS NULL AND Dir IS NULL) AND (DisableImap4Flag = @Original_Expr14) AND (DisablePop3Flag = @Original_Expr13) AND (DisableSMTPFlag = @Original_Expr12) AND (DomainName = @Original_Expr1) AND (DomainType = @Original_Expr5) AND (HousekeepingThresh = @Original_Expr16) AND (HousekeepingType = @Original_Expr15) AND (Overlimit = @Original_Expr19) AND (OverlimitNotice = @Original_Expr18) AND (SendLimitBytes = @Original_Expr11) AND (SendLimitMessages = @Original_Expr10) AND (SmartHostAddress = @Original_Expr8 OR @Original_Expr8 IS NULL AND SmartHostAddress IS NULL) AND (SmartHosting = @Original_Expr7); SELECT DomainName AS Expr1, Dir AS Expr2, AccountLimit AS Expr3, ID AS Expr4, DomainType AS Expr5, DeliveryAddress AS Expr6, SmartHosting AS Expr7, SmartHostAddress AS Expr8, DefaultDiskLimit AS Expr9, SendLimitMessages AS Expr10, SendLimitBytes AS Expr11, DisableSMTPFlag AS Expr12, DisablePop3Flag AS Expr13, DisableImap4Flag AS Expr14, HousekeepingType AS Expr15, HousekeepingThresh AS Expr16, CatchAll AS Expr17, OverlimitNotice AS Expr18, Overlimit AS Expr19, BlankPasswordSetting AS Expr20, ID, DomainName, Dir, AccountLimit, DomainType, DeliveryAddress, SmartHosting, SmartHostAddress, DefaultDiskLimit, SendLimitMessages, SendLimitBytes, DisableSMTPFlag, DisablePop3Flag, DisableImap4Flag, HousekeepingType, HousekeepingThresh, CatchAll, OverlimitNotice, Overlimit, BlankPasswordSetting FROM Domains Domains WHERE (ID = @ID) AND (ID = @ID)"
        Me.SqlUpdateCommand1.Connection = Me.ConnectionDestination
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DomainName", System.Data.SqlDbType.NVarChar, 255, "DomainName"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Dir", System.Data.SqlDbType.NVarChar, 255, "Dir"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AccountLimit", System.Data.SqlDbType.Int, 4, "AccountLimit"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DomainType", System.Data.SqlDbType.TinyInt, 1, "DomainType"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DeliveryAddress", System.Data.SqlDbType.NVarChar, 255, "DeliveryAddress"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SmartHosting", System.Data.SqlDbType.TinyInt, 1, "SmartHosting"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SmartHostAddress", System.Data.SqlDbType.NVarChar, 255, "SmartHostAddress"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DefaultDiskLimit", System.Data.SqlDbType.Int, 4, "DefaultDiskLimit"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SendLimitMessages", System.Data.SqlDbType.Int, 4, "SendLimitMessages"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SendLimitBytes", System.Data.SqlDbType.Int, 4, "SendLimitBytes"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DisableSMTPFlag", System.Data.SqlDbType.Bit, 1, "DisableSMTPFlag"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DisablePop3Flag", System.Data.SqlDbType.Bit, 1, "DisablePop3Flag"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DisableImap4Flag", System.Data.SqlDbType.Bit, 1, "DisableImap4Flag"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@HousekeepingType", System.Data.SqlDbType.TinyInt, 1, "HousekeepingType"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@HousekeepingThresh", System.Data.SqlDbType.Int, 4, "HousekeepingThresh"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CatchAll", System.Data.SqlDbType.Int, 4, "CatchAll"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@OverlimitNotice", System.Data.SqlDbType.TinyInt, 1, "OverlimitNotice"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Overlimit", System.Data.SqlDbType.Int, 4, "Overlimit"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BlankPasswordSetting", System.Data.SqlDbType.TinyInt, 1, "BlankPasswordSetting"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SendLimitMessages", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SendLimitMessages", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SendLimitBytes", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SendLimitBytes", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DisableSMTPFlag", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DisableSMTPFlag", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DisablePop3Flag", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DisablePop3Flag", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DisableImap4Flag", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DisableImap4Flag", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_HousekeepingType", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "HousekeepingType", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_HousekeepingThresh", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "HousekeepingThresh", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CatchAll", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CatchAll", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_OverlimitNotice", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OverlimitNotice", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Overlimit", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Overlimit", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DomainName", System.Data.SqlDbType.NVarChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DomainName", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BlankPasswordSetting", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BlankPasswordSetting", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Dir", System.Data.SqlDbType.NVarChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Dir", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AccountLimit", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AccountLimit", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DomainType", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DomainType", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DeliveryAddress", System.Data.SqlDbType.NVarChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DeliveryAddress", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SmartHosting", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SmartHosting", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SmartHostAddress", System.Data.SqlDbType.NVarChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SmartHostAddress", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DefaultDiskLimit", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DefaultDiskLimit", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Expr3", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AccountLimit", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Expr20", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BlankPasswordSetting", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Expr17", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CatchAll", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Expr9", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DefaultDiskLimit", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Expr6", System.Data.SqlDbType.NVarChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DeliveryAddress", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Expr2", System.Data.SqlDbType.NVarChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Dir", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Expr14", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DisableImap4Flag", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Expr13", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DisablePop3Flag", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Expr12", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DisableSMTPFlag", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Expr1", System.Data.SqlDbType.NVarChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DomainName", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Expr5", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DomainType", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Expr16", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "HousekeepingThresh", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Expr15", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "HousekeepingType", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Expr19", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Overlimit", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Expr18", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OverlimitNotice", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Expr11", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SendLimitBytes", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Expr10", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SendLimitMessages", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Expr8", System.Data.SqlDbType.NVarChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SmartHostAddress", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Expr7", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SmartHosting", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ID", System.Data.SqlDbType.Int, 4, "Expr4"))
        '
        'daUsersDestination
        '
        Me.daUsersDestination.DeleteCommand = Me.SqlDeleteCommand2
        Me.daUsersDestination.InsertCommand = Me.SqlInsertCommand3
        Me.daUsersDestination.SelectCommand = Me.SqlSelectCommand4
        Me.daUsersDestination.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Users", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ID", "ID"), New System.Data.Common.DataColumnMapping("UserName", "UserName"), New System.Data.Common.DataColumnMapping("DomainID", "DomainID"), New System.Data.Common.DataColumnMapping("Password", "Password"), New System.Data.Common.DataColumnMapping("FirstName", "FirstName"), New System.Data.Common.DataColumnMapping("LastName", "LastName"), New System.Data.Common.DataColumnMapping("Type", "Type"), New System.Data.Common.DataColumnMapping("DiskLimit", "DiskLimit"), New System.Data.Common.DataColumnMapping("RemoteAdminFlag", "RemoteAdminFlag"), New System.Data.Common.DataColumnMapping("DiscardMailFlag", "DiscardMailFlag"), New System.Data.Common.DataColumnMapping("ForwardMailFlag", "ForwardMailFlag"), New System.Data.Common.DataColumnMapping("OverrideAuthFlag", "OverrideAuthFlag"), New System.Data.Common.DataColumnMapping("OverrideSendLimit", "OverrideSendLimit"), New System.Data.Common.DataColumnMapping("SendLimitMessages", "SendLimitMessages"), New System.Data.Common.DataColumnMapping("SendLimitBytes", "SendLimitBytes"), New System.Data.Common.DataColumnMapping("HousekeepingType", "HousekeepingType"), New System.Data.Common.DataColumnMapping("HousekeepingThresh", "HousekeepingThresh"), New System.Data.Common.DataColumnMapping("LastIP", "LastIP"), New System.Data.Common.DataColumnMapping("LastConnectTime", "LastConnectTime"), New System.Data.Common.DataColumnMapping("LastSend", "LastSend"), New System.Data.Common.DataColumnMapping("MessagesSent", "MessagesSent"), New System.Data.Common.DataColumnMapping("BytesSent", "BytesSent"), New System.Data.Common.DataColumnMapping("OverlimitWarningSent", "OverlimitWarningSent")})})
        Me.daUsersDestination.UpdateCommand = Me.SqlUpdateCommand2
        '
        'SqlDeleteCommand2
        '
        Me.SqlDeleteCommand2.CommandText = "DELETE FROM Users WHERE (ID = @Original_ID) AND (BytesSent = @Original_BytesSent) AND (DiscardMailFlag = @Original_DiscardMailFlag) AND (DiskLimit = @Original_DiskLimit) AND (DomainID = @Original_DomainID) AND (FirstName = @Original_FirstName OR @Original_FirstName IS NULL AND FirstName IS NULL) AND (ForwardMailFlag = @Original_ForwardMailFlag) AND (HousekeepingThresh = @Original_HousekeepingThresh) AND (HousekeepingType = @Original_HousekeepingType) AND (LastConnectTime = @Original_LastConnectTime) AND (LastIP = @Original_LastIP) AND (LastName = @Original_LastName OR @Original_LastName IS NULL AND LastName IS NULL) AND (LastSend = @Original_LastSend) AND (MessagesSent = @Original_MessagesSent) AND (OverlimitWarningSent = @Original_OverlimitWarningSent) AND (OverrideAuthFlag = @Original_OverrideAuthFlag) AND (OverrideSendLimit = @Original_OverrideSendLimit) AND (Password = @Original_Password OR @Original_Password IS NULL AND Password IS NULL) AND (RemoteAdminFlag = @Original_RemoteAdminFlag) AND (SendLimitBytes = @Original_SendLimitBytes) AND (SendLimitMessages = @Original_SendLimitMessages) AND (Type = @Original_Type OR @Original_Type IS NULL AND Type IS NULL) AND (UserName = @Original_UserName)"
        Me.SqlDeleteCommand2.Connection = Me.ConnectionDestination
        Me.SqlDeleteCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BytesSent", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BytesSent", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DiscardMailFlag", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DiscardMailFlag", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DiskLimit", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DiskLimit", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DomainID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DomainID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_FirstName", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FirstName", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ForwardMailFlag", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ForwardMailFlag", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_HousekeepingThresh", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "HousekeepingThresh", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_HousekeepingType", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "HousekeepingType", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_LastConnectTime", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LastConnectTime", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_LastIP", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LastIP", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_LastName", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LastName", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_LastSend", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LastSend", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_MessagesSent", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MessagesSent", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_OverlimitWarningSent", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OverlimitWarningSent", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_OverrideAuthFlag", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OverrideAuthFlag", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_OverrideSendLimit", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OverrideSendLimit", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Password", System.Data.SqlDbType.NVarChar, 24, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Password", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_RemoteAdminFlag", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RemoteAdminFlag", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SendLimitBytes", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SendLimitBytes", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SendLimitMessages", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SendLimitMessages", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Type", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Type", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserName", System.Data.SqlDbType.NVarChar, 64, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserName", System.Data.DataRowVersion.Original, Nothing))
        '
        'SqlInsertCommand3
        '
        Me.SqlInsertCommand3.CommandText = "INSERT INTO Users(UserName, DomainID, Password, FirstName, LastName, Type, DiskLimit, RemoteAdminFlag, DiscardMailFlag, ForwardMailFlag, OverrideAuthFlag, OverrideSendLimit, SendLimitMessages, SendLimitBytes, HousekeepingType, HousekeepingThresh, LastIP, LastConnectTime, LastSend, MessagesSent, BytesSent, OverlimitWarningSent) VALUES (@UserName, @DomainID, @Password, @FirstName, @LastName, @Type, @DiskLimit, @RemoteAdminFlag, @DiscardMailFlag, @ForwardMailFlag, @OverrideAuthFlag, @OverrideSendLimit, @SendLimitMessages, @SendLimitBytes, @HousekeepingType, @HousekeepingThresh, @LastIP, @LastConnectTime, @LastSend, @MessagesSent, @BytesSent, @OverlimitWarningSent); SELECT ID, UserName, DomainID, Password, FirstName, LastName, Type, DiskLimit, RemoteAdminFlag, DiscardMailFlag, ForwardMailFlag, OverrideAuthFlag, OverrideSendLimit, SendLimitMessages, SendLimitBytes, HousekeepingType, HousekeepingThresh, LastIP, LastConnectTime, LastSend, MessagesSent, BytesSent, OverlimitWarningSent FROM Users WHERE (ID = @@IDENTITY)"
        Me.SqlInsertCommand3.Connection = Me.ConnectionDestination
        Me.SqlInsertCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserName", System.Data.SqlDbType.NVarChar, 64, "UserName"))
        Me.SqlInsertCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DomainID", System.Data.SqlDbType.Int, 4, "DomainID"))
        Me.SqlInsertCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Password", System.Data.SqlDbType.NVarChar, 24, "Password"))
        Me.SqlInsertCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FirstName", System.Data.SqlDbType.NVarChar, 50, "FirstName"))
        Me.SqlInsertCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LastName", System.Data.SqlDbType.NVarChar, 50, "LastName"))
        Me.SqlInsertCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Type", System.Data.SqlDbType.TinyInt, 1, "Type"))
        Me.SqlInsertCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DiskLimit", System.Data.SqlDbType.Int, 4, "DiskLimit"))
        Me.SqlInsertCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RemoteAdminFlag", System.Data.SqlDbType.Bit, 1, "RemoteAdminFlag"))
        Me.SqlInsertCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DiscardMailFlag", System.Data.SqlDbType.Bit, 1, "DiscardMailFlag"))
        Me.SqlInsertCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ForwardMailFlag", System.Data.SqlDbType.Bit, 1, "ForwardMailFlag"))
        Me.SqlInsertCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@OverrideAuthFlag", System.Data.SqlDbType.Bit, 1, "OverrideAuthFlag"))
        Me.SqlInsertCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@OverrideSendLimit", System.Data.SqlDbType.Bit, 1, "OverrideSendLimit"))
        Me.SqlInsertCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SendLimitMessages", System.Data.SqlDbType.Int, 4, "SendLimitMessages"))
        Me.SqlInsertCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SendLimitBytes", System.Data.SqlDbType.Int, 4, "SendLimitBytes"))
        Me.SqlInsertCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@HousekeepingType", System.Data.SqlDbType.TinyInt, 1, "HousekeepingType"))
        Me.SqlInsertCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@HousekeepingThresh", System.Data.SqlDbType.Int, 4, "HousekeepingThresh"))
        Me.SqlInsertCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LastIP", System.Data.SqlDbType.Int, 4, "LastIP"))
        Me.SqlInsertCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LastConnectTime", System.Data.SqlDbType.Int, 4, "LastConnectTime"))
        Me.SqlInsertCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LastSend", System.Data.SqlDbType.Int, 4, "LastSend"))
        Me.SqlInsertCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@MessagesSent", System.Data.SqlDbType.Int, 4, "MessagesSent"))
        Me.SqlInsertCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BytesSent", System.Data.SqlDbType.Int, 4, "BytesSent"))
        Me.SqlInsertCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@OverlimitWarningSent", System.Data.SqlDbType.Bit, 1, "OverlimitWarningSent"))
        '
        'SqlSelectCommand4
        '
        Me.SqlSelectCommand4.CommandText = "SELECT ID, UserName, DomainID, Password, FirstName, LastName, Type, DiskLimit, RemoteAdminFlag, DiscardMailFlag, ForwardMailFlag, OverrideAuthFlag, OverrideSendLimit, SendLimitMessages, SendLimitBytes, HousekeepingType, HousekeepingThresh, LastIP, LastConnectTime, LastSend, MessagesSent, BytesSent, OverlimitWarningSent FROM Users"
        Me.SqlSelectCommand4.Connection = Me.ConnectionDestination
        '
        'SqlUpdateCommand2
        '
        Me.SqlUpdateCommand2.CommandText = "UPDATE Users SET UserName = @UserName, DomainID = @DomainID, Password = @Password, FirstName = @FirstName, LastName = @LastName, Type = @Type, DiskLimit = @DiskLimit, RemoteAdminFlag = @RemoteAdminFlag, DiscardMailFlag = @DiscardMailFlag, ForwardMailFlag = @ForwardMailFlag, OverrideAuthFlag = @OverrideAuthFlag, OverrideSendLimit = @OverrideSendLimit, SendLimitMessages = @SendLimitMessages, SendLimitBytes = @SendLimitBytes, HousekeepingType = @HousekeepingType, HousekeepingThresh = @HousekeepingThresh, LastIP = @LastIP, LastConnectTime = @LastConnectTime, LastSend = @LastSend, MessagesSent = @MessagesSent, BytesSent = @BytesSent, OverlimitWarningSent = @OverlimitWarningSent WHERE (ID = @Original_ID) AND (BytesSent = @Original_BytesSent) AND (DiscardMailFlag = @Original_DiscardMailFlag) AND (DiskLimit = @Original_DiskLimit) AND (DomainID = @Original_DomainID) AND (FirstName = @Original_FirstName OR @Original_FirstName IS NULL AND FirstName IS NULL) AND (ForwardMailFlag = @Original_ForwardMailFlag) AND (HousekeepingThresh = @Original_HousekeepingThresh) AND (HousekeepingType = @Original_HousekeepingType) AND (LastConnectTime = @Original_LastConnectTime) AND (LastIP = @Original_LastIP) AND (LastName = @Original_LastName OR @Original_LastName IS NULL AND LastName IS NULL) AND (LastSend = @Original_LastSend) AND (MessagesSent = @Original_MessagesSent) AND (OverlimitWarningSent = @Original_OverlimitWarningSent) AND (OverrideAuthFlag = @Original_OverrideAuthFlag) AND (OverrideSendLimit = @Original_OverrideSendLimit) AND (Password = @Original_Password OR @Original_Password IS NULL AND Password IS NULL) AND (RemoteAdminFlag = @Original_RemoteAdminFlag) AND (SendLimitBytes = @Original_SendLimitBytes) AND (SendLimitMessages = @Original_SendLimitMessages) AND (Type = @Original_Type OR @Original_Type IS NULL AND Type IS NULL) AND (UserName = @Original_UserName); SELECT ID, UserName, DomainID, Password, FirstName, LastName, Type, DiskLimit, RemoteAdminFlag, DiscardMailFlag, ForwardMailFlag, OverrideAuthFlag, OverrideSendLimit, SendLimitMessages, SendLimitBytes, HousekeepingType, HousekeepingThresh, LastIP, LastConnectTime, LastSend, MessagesSent, BytesSent, OverlimitWarningSent FROM Users WHERE (ID = @ID)"
        Me.SqlUpdateCommand2.Connection = Me.ConnectionDestination
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserName", System.Data.SqlDbType.NVarChar, 64, "UserName"))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DomainID", System.Data.SqlDbType.Int, 4, "DomainID"))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Password", System.Data.SqlDbType.NVarChar, 24, "Password"))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FirstName", System.Data.SqlDbType.NVarChar, 50, "FirstName"))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LastName", System.Data.SqlDbType.NVarChar, 50, "LastName"))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Type", System.Data.SqlDbType.TinyInt, 1, "Type"))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DiskLimit", System.Data.SqlDbType.Int, 4, "DiskLimit"))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RemoteAdminFlag", System.Data.SqlDbType.Bit, 1, "RemoteAdminFlag"))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DiscardMailFlag", System.Data.SqlDbType.Bit, 1, "DiscardMailFlag"))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ForwardMailFlag", System.Data.SqlDbType.Bit, 1, "ForwardMailFlag"))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@OverrideAuthFlag", System.Data.SqlDbType.Bit, 1, "OverrideAuthFlag"))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@OverrideSendLimit", System.Data.SqlDbType.Bit, 1, "OverrideSendLimit"))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SendLimitMessages", System.Data.SqlDbType.Int, 4, "SendLimitMessages"))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SendLimitBytes", System.Data.SqlDbType.Int, 4, "SendLimitBytes"))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@HousekeepingType", System.Data.SqlDbType.TinyInt, 1, "HousekeepingType"))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@HousekeepingThresh", System.Data.SqlDbType.Int, 4, "HousekeepingThresh"))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LastIP", System.Data.SqlDbType.Int, 4, "LastIP"))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LastConnectTime", System.Data.SqlDbType.Int, 4, "LastConnectTime"))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LastSend", System.Data.SqlDbType.Int, 4, "LastSend"))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@MessagesSent", System.Data.SqlDbType.Int, 4, "MessagesSent"))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BytesSent", System.Data.SqlDbType.Int, 4, "BytesSent"))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@OverlimitWarningSent", System.Data.SqlDbType.Bit, 1, "OverlimitWarningSent"))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BytesSent", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BytesSent", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DiscardMailFlag", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DiscardMailFlag", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DiskLimit", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DiskLimit", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DomainID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DomainID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_FirstName", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FirstName", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ForwardMailFlag", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ForwardMailFlag", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_HousekeepingThresh", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "HousekeepingThresh", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_HousekeepingType", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "HousekeepingType", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_LastConnectTime", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LastConnectTime", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_LastIP", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LastIP", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_LastName", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LastName", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_LastSend", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LastSend", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_MessagesSent", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MessagesSent", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_OverlimitWarningSent", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OverlimitWarningSent", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_OverrideAuthFlag", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OverrideAuthFlag", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_OverrideSendLimit", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OverrideSendLimit", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Password", System.Data.SqlDbType.NVarChar, 24, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Password", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_RemoteAdminFlag", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RemoteAdminFlag", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SendLimitBytes", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SendLimitBytes", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SendLimitMessages", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SendLimitMessages", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Type", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Type", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserName", System.Data.SqlDbType.NVarChar, 64, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserName", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ID", System.Data.SqlDbType.Int, 4, "ID"))
        '
        'daDomainAliasDestination
        '
        Me.daDomainAliasDestination.DeleteCommand = Me.SqlDeleteCommand3
        Me.daDomainAliasDestination.InsertCommand = Me.SqlInsertCommand2
        Me.daDomainAliasDestination.SelectCommand = Me.SqlSelectCommand6
        Me.daDomainAliasDestination.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "DomainAlias", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("DomainID", "DomainID"), New System.Data.Common.DataColumnMapping("AliasName", "AliasName")})})
        Me.daDomainAliasDestination.UpdateCommand = Me.SqlUpdateCommand3
        '
        'SqlDeleteCommand3
        '
        Me.SqlDeleteCommand3.CommandText = "DELETE FROM DomainAlias WHERE (AliasName = @Original_AliasName) AND (DomainID = @Original_DomainID)"
        Me.SqlDeleteCommand3.Connection = Me.ConnectionDestination
        Me.SqlDeleteCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AliasName", System.Data.SqlDbType.NVarChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AliasName", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DomainID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DomainID", System.Data.DataRowVersion.Original, Nothing))
        '
        'SqlInsertCommand2
        '
        Me.SqlInsertCommand2.CommandText = "INSERT INTO DomainAlias(DomainID, AliasName) VALUES (@DomainID, @AliasName); SELECT DomainID, AliasName FROM DomainAlias WHERE (AliasName = @AliasName)"
        Me.SqlInsertCommand2.Connection = Me.ConnectionDestination
        Me.SqlInsertCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DomainID", System.Data.SqlDbType.Int, 4, "DomainID"))
        Me.SqlInsertCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AliasName", System.Data.SqlDbType.NVarChar, 255, "AliasName"))
        '
        'SqlSelectCommand6
        '
        Me.SqlSelectCommand6.CommandText = "SELECT DomainID, AliasName FROM DomainAlias"
        Me.SqlSelectCommand6.Connection = Me.ConnectionDestination
        '
        'SqlUpdateCommand3
        '
        Me.SqlUpdateCommand3.CommandText = "UPDATE DomainAlias SET DomainID = @DomainID, AliasName = @AliasName WHERE (AliasName = @Original_AliasName) AND (DomainID = @Original_DomainID); SELECT DomainID, AliasName FROM DomainAlias WHERE (AliasName = @AliasName)"
        Me.SqlUpdateCommand3.Connection = Me.ConnectionDestination
        Me.SqlUpdateCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DomainID", System.Data.SqlDbType.Int, 4, "DomainID"))
        Me.SqlUpdateCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AliasName", System.Data.SqlDbType.NVarChar, 255, "AliasName"))
        Me.SqlUpdateCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AliasName", System.Data.SqlDbType.NVarChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AliasName", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DomainID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DomainID", System.Data.DataRowVersion.Original, Nothing))
        '
        'daForwardsDestination
        '
        Me.daForwardsDestination.InsertCommand = Me.SqlInsertCommand4
        Me.daForwardsDestination.SelectCommand = Me.SqlSelectCommand8
        Me.daForwardsDestination.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Forwards", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("UserID", "UserID"), New System.Data.Common.DataColumnMapping("EmailAddr", "EmailAddr")})})
        '
        'SqlInsertCommand4
        '
        Me.SqlInsertCommand4.CommandText = "INSERT INTO Forwards(UserID, EmailAddr) VALUES (@UserID, @EmailAddr); SELECT UserID, EmailAddr FROM Forwards"
        Me.SqlInsertCommand4.Connection = Me.ConnectionDestination
        Me.SqlInsertCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserID", System.Data.SqlDbType.Int, 4, "UserID"))
        Me.SqlInsertCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EmailAddr", System.Data.SqlDbType.NVarChar, 255, "EmailAddr"))
        '
        'SqlSelectCommand8
        '
        Me.SqlSelectCommand8.CommandText = "SELECT UserID, EmailAddr FROM Forwards"
        Me.SqlSelectCommand8.Connection = Me.ConnectionDestination
        '
        'daUserAliasDestination
        '
        Me.daUserAliasDestination.InsertCommand = Me.SqlInsertCommand5
        Me.daUserAliasDestination.SelectCommand = Me.SqlSelectCommand10
        Me.daUserAliasDestination.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "UserAlias", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("UserID", "UserID"), New System.Data.Common.DataColumnMapping("Alias", "Alias"), New System.Data.Common.DataColumnMapping("DomainID", "DomainID")})})
        '
        'SqlInsertCommand5
        '
        Me.SqlInsertCommand5.CommandText = "INSERT INTO UserAlias(UserID, Alias, DomainID) VALUES (@UserID, @Alias, @DomainID); SELECT UserID, Alias, DomainID FROM UserAlias"
        Me.SqlInsertCommand5.Connection = Me.ConnectionDestination
        Me.SqlInsertCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserID", System.Data.SqlDbType.Int, 4, "UserID"))
        Me.SqlInsertCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Alias", System.Data.SqlDbType.NVarChar, 50, "Alias"))
        Me.SqlInsertCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DomainID", System.Data.SqlDbType.Int, 4, "DomainID"))
        '
        'SqlSelectCommand10
        '
        Me.SqlSelectCommand10.CommandText = "SELECT UserID, Alias, DomainID FROM UserAlias"
        Me.SqlSelectCommand10.Connection = Me.ConnectionDestination
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtHost, Me.Label4, Me.Label3, Me.Label5, Me.Label2, Me.Label1, Me.CheckBoxNTAuth, Me.txtUserName, Me.txtDB, Me.txtSAPass, Me.txtPath, Me.radioAccess, Me.radioSQL})
        Me.GroupBox1.Location = New System.Drawing.Point(8, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(376, 256)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Connection Info Source Database."
        '
        'txtHost
        '
        Me.txtHost.Enabled = False
        Me.txtHost.Location = New System.Drawing.Point(104, 88)
        Me.txtHost.Name = "txtHost"
        Me.txtHost.Size = New System.Drawing.Size(264, 20)
        Me.txtHost.TabIndex = 6
        Me.txtHost.Text = ""
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(16, 232)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(89, 13)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Database Name:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(48, 200)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Password:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(41, 168)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "User Name:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 96)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(91, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Host Name or IP:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(74, 64)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Path:"
        '
        'CheckBoxNTAuth
        '
        Me.CheckBoxNTAuth.Enabled = False
        Me.CheckBoxNTAuth.Location = New System.Drawing.Point(104, 120)
        Me.CheckBoxNTAuth.Name = "CheckBoxNTAuth"
        Me.CheckBoxNTAuth.Size = New System.Drawing.Size(120, 24)
        Me.CheckBoxNTAuth.TabIndex = 7
        Me.CheckBoxNTAuth.Text = "NTAuthentication"
        '
        'txtUserName
        '
        Me.txtUserName.Enabled = False
        Me.txtUserName.Location = New System.Drawing.Point(104, 160)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(264, 20)
        Me.txtUserName.TabIndex = 9
        Me.txtUserName.Text = ""
        '
        'txtDB
        '
        Me.txtDB.Enabled = False
        Me.txtDB.Location = New System.Drawing.Point(104, 224)
        Me.txtDB.Name = "txtDB"
        Me.txtDB.Size = New System.Drawing.Size(264, 20)
        Me.txtDB.TabIndex = 12
        Me.txtDB.Text = ""
        '
        'txtSAPass
        '
        Me.txtSAPass.Enabled = False
        Me.txtSAPass.Location = New System.Drawing.Point(104, 192)
        Me.txtSAPass.Name = "txtSAPass"
        Me.txtSAPass.Size = New System.Drawing.Size(264, 20)
        Me.txtSAPass.TabIndex = 11
        Me.txtSAPass.Text = ""
        '
        'txtPath
        '
        Me.txtPath.Enabled = False
        Me.txtPath.Location = New System.Drawing.Point(104, 56)
        Me.txtPath.Name = "txtPath"
        Me.txtPath.Size = New System.Drawing.Size(264, 20)
        Me.txtPath.TabIndex = 4
        Me.txtPath.Text = ""
        '
        'radioAccess
        '
        Me.radioAccess.Location = New System.Drawing.Point(208, 16)
        Me.radioAccess.Name = "radioAccess"
        Me.radioAccess.TabIndex = 2
        Me.radioAccess.Text = "AccessDB"
        '
        'radioSQL
        '
        Me.radioSQL.Location = New System.Drawing.Point(48, 16)
        Me.radioSQL.Name = "radioSQL"
        Me.radioSQL.TabIndex = 1
        Me.radioSQL.Text = "SQL Server"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(640, 264)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'ConnectionOrigin
        '
        Me.ConnectionOrigin.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=D:\MailMaxSE\exmail4.mdb;"
        '
        'daDomainsOrigin
        '
        Me.daDomainsOrigin.SelectCommand = Me.OleDbSelectCommand1
        Me.daDomainsOrigin.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "DOMAIN", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("Name", "Name"), New System.Data.Common.DataColumnMapping("Dir", "Dir"), New System.Data.Common.DataColumnMapping("EmailLimit", "EmailLimit"), New System.Data.Common.DataColumnMapping("IP", "IP"), New System.Data.Common.DataColumnMapping("EmailLimit2", "EmailLimit2"), New System.Data.Common.DataColumnMapping("ID", "ID"), New System.Data.Common.DataColumnMapping("maxkb", "maxkb"), New System.Data.Common.DataColumnMapping("maxkbtype", "maxkbtype")})})
        '
        'OleDbSelectCommand1
        '
        Me.OleDbSelectCommand1.CommandText = "SELECT Name, Dir, EmailLimit, IP, EmailLimit2, ID, maxkb, maxkbtype FROM [DOMAIN]"
        Me.OleDbSelectCommand1.Connection = Me.ConnectionOrigin
        '
        'daUsersOrigin
        '
        Me.daUsersOrigin.SelectCommand = Me.OleDbSelectCommand2
        Me.daUsersOrigin.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "USERS", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("UserName", "UserName"), New System.Data.Common.DataColumnMapping("Password", "Password"), New System.Data.Common.DataColumnMapping("FirstName", "FirstName"), New System.Data.Common.DataColumnMapping("LastName", "LastName"), New System.Data.Common.DataColumnMapping("DiskLimit", "DiskLimit"), New System.Data.Common.DataColumnMapping("xDisable", "xDisable"), New System.Data.Common.DataColumnMapping("RemoteAdmin", "RemoteAdmin"), New System.Data.Common.DataColumnMapping("StoreToDisk", "StoreToDisk"), New System.Data.Common.DataColumnMapping("domainID", "domainID"), New System.Data.Common.DataColumnMapping("ID", "ID"), New System.Data.Common.DataColumnMapping("ForwardMail", "ForwardMail"), New System.Data.Common.DataColumnMapping("maxkb", "maxkb"), New System.Data.Common.DataColumnMapping("maxkbtype", "maxkbtype"), New System.Data.Common.DataColumnMapping("overrideauth", "overrideauth")})})
        '
        'OleDbSelectCommand2
        '
        Me.OleDbSelectCommand2.CommandText = "SELECT UserName, Password, FirstName, LastName, DiskLimit, xDisable, RemoteAdmin, StoreToDisk, domainID, ID, ForwardMail, maxkb, maxkbtype, overrideauth FROM USERS"
        Me.OleDbSelectCommand2.Connection = Me.ConnectionOrigin
        '
        'daDomainAliasOrigin
        '
        Me.daDomainAliasOrigin.SelectCommand = Me.OleDbSelectCommand3
        Me.daDomainAliasOrigin.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "DOMAINALIAS", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("DomainID", "DomainID"), New System.Data.Common.DataColumnMapping("AliasName", "AliasName")})})
        '
        'OleDbSelectCommand3
        '
        Me.OleDbSelectCommand3.CommandText = "SELECT DomainID, AliasName FROM DOMAINALIAS"
        Me.OleDbSelectCommand3.Connection = Me.ConnectionOrigin
        '
        'daForwardsOrigin
        '
        Me.daForwardsOrigin.SelectCommand = Me.OleDbSelectCommand4
        Me.daForwardsOrigin.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "FORWARDS", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ID", "ID"), New System.Data.Common.DataColumnMapping("EmailAddr", "EmailAddr")})})
        '
        'OleDbSelectCommand4
        '
        Me.OleDbSelectCommand4.CommandText = "SELECT ID, EmailAddr FROM FORWARDS"
        Me.OleDbSelectCommand4.Connection = Me.ConnectionOrigin
        '
        'daUserAliasOrigin
        '
        Me.daUserAliasOrigin.SelectCommand = Me.OleDbSelectCommand5
        Me.daUserAliasOrigin.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "USERALIAS", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ID", "ID"), New System.Data.Common.DataColumnMapping("Alias", "Alias"), New System.Data.Common.DataColumnMapping("DomainID", "DomainID")})})
        '
        'OleDbSelectCommand5
        '
        Me.OleDbSelectCommand5.CommandText = "SELECT ID, Alias, DomainID FROM USERALIAS"
        Me.OleDbSelectCommand5.Connection = Me.ConnectionOrigin
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(40, 200)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(57, 13)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Password:"
        '
        'txtLocalPassword
        '
        Me.txtLocalPassword.Location = New System.Drawing.Point(96, 192)
        Me.txtLocalPassword.Name = "txtLocalPassword"
        Me.txtLocalPassword.Size = New System.Drawing.Size(224, 20)
        Me.txtLocalPassword.TabIndex = 7
        Me.txtLocalPassword.Text = ""
        '
        'daConnectionsDestination
        '
        Me.daConnectionsDestination.DeleteCommand = Me.SqlDeleteCommand4
        Me.daConnectionsDestination.InsertCommand = Me.SqlInsertCommand6
        Me.daConnectionsDestination.SelectCommand = Me.SqlSelectCommand1
        Me.daConnectionsDestination.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Connections", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("IP", "IP"), New System.Data.Common.DataColumnMapping("DefaultDomainID", "DefaultDomainID"), New System.Data.Common.DataColumnMapping("DisplayDomain", "DisplayDomain")})})
        Me.daConnectionsDestination.UpdateCommand = Me.SqlUpdateCommand4
        '
        'SqlDeleteCommand4
        '
        Me.SqlDeleteCommand4.CommandText = "DELETE FROM Connections WHERE (IP = @Original_IP) AND (DefaultDomainID = @Original_DefaultDomainID) AND (DisplayDomain = @Original_DisplayDomain)"
        Me.SqlDeleteCommand4.Connection = Me.ConnectionDestination
        Me.SqlDeleteCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IP", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IP", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DefaultDomainID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DefaultDomainID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DisplayDomain", System.Data.SqlDbType.NVarChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DisplayDomain", System.Data.DataRowVersion.Original, Nothing))
        '
        'SqlInsertCommand6
        '
        Me.SqlInsertCommand6.CommandText = "INSERT INTO Connections(IP, DefaultDomainID, DisplayDomain) VALUES (@IP, @DefaultDomainID, @DisplayDomain); SELECT IP, DefaultDomainID, DisplayDomain FROM Connections WHERE (IP = @IP)"
        Me.SqlInsertCommand6.Connection = Me.ConnectionDestination
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IP", System.Data.SqlDbType.Int, 4, "IP"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DefaultDomainID", System.Data.SqlDbType.Int, 4, "DefaultDomainID"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DisplayDomain", System.Data.SqlDbType.NVarChar, 255, "DisplayDomain"))
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "SELECT IP, DefaultDomainID, DisplayDomain FROM Connections"
        Me.SqlSelectCommand1.Connection = Me.ConnectionDestination
        '
        'SqlUpdateCommand4
        '
        Me.SqlUpdateCommand4.CommandText = "UPDATE Connections SET IP = @IP, DefaultDomainID = @DefaultDomainID, DisplayDomain = @DisplayDomain WHERE (IP = @Original_IP) AND (DefaultDomainID = @Original_DefaultDomainID) AND (DisplayDomain = @Original_DisplayDomain); SELECT IP, DefaultDomainID, DisplayDomain FROM Connections WHERE (IP = @IP)"
        Me.SqlUpdateCommand4.Connection = Me.ConnectionDestination
        Me.SqlUpdateCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IP", System.Data.SqlDbType.Int, 4, "IP"))
        Me.SqlUpdateCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DefaultDomainID", System.Data.SqlDbType.Int, 4, "DefaultDomainID"))
        Me.SqlUpdateCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DisplayDomain", System.Data.SqlDbType.NVarChar, 255, "DisplayDomain"))
        Me.SqlUpdateCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IP", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IP", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DefaultDomainID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DefaultDomainID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DisplayDomain", System.Data.SqlDbType.NVarChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DisplayDomain", System.Data.DataRowVersion.Original, Nothing))
        '
        'daSystemOrigin
        '
        Me.daSystemOrigin.SelectCommand = Me.OleDbSelectCommand6
        Me.daSystemOrigin.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "SYSTEM", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("Host", "Host")})})
        '
        'OleDbSelectCommand6
        '
        Me.OleDbSelectCommand6.CommandText = "SELECT Host FROM [SYSTEM]"
        Me.OleDbSelectCommand6.Connection = Me.ConnectionOrigin
        '
        'daServicePortsDestination
        '
        Me.daServicePortsDestination.InsertCommand = Me.SqlInsertCommand7
        Me.daServicePortsDestination.SelectCommand = Me.SqlSelectCommand3
        Me.daServicePortsDestination.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "ServicePorts", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("IP", "IP"), New System.Data.Common.DataColumnMapping("ServiceType", "ServiceType"), New System.Data.Common.DataColumnMapping("Port", "Port"), New System.Data.Common.DataColumnMapping("LowWaterMark", "LowWaterMark"), New System.Data.Common.DataColumnMapping("HighWaterMark", "HighWaterMark"), New System.Data.Common.DataColumnMapping("StepRate", "StepRate")})})
        '
        'SqlInsertCommand7
        '
        Me.SqlInsertCommand7.CommandText = "INSERT INTO ServicePorts(IP, ServiceType, Port, LowWaterMark, HighWaterMark, StepRate) VALUES (@IP, @ServiceType, @Port, @LowWaterMark, @HighWaterMark, @StepRate); SELECT IP, ServiceType, Port, LowWaterMark, HighWaterMark, StepRate FROM ServicePorts"
        Me.SqlInsertCommand7.Connection = Me.ConnectionDestination
        Me.SqlInsertCommand7.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IP", System.Data.SqlDbType.Int, 4, "IP"))
        Me.SqlInsertCommand7.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ServiceType", System.Data.SqlDbType.Int, 4, "ServiceType"))
        Me.SqlInsertCommand7.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Port", System.Data.SqlDbType.Int, 4, "Port"))
        Me.SqlInsertCommand7.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LowWaterMark", System.Data.SqlDbType.Int, 4, "LowWaterMark"))
        Me.SqlInsertCommand7.Parameters.Add(New System.Data.SqlClient.SqlParameter("@HighWaterMark", System.Data.SqlDbType.Int, 4, "HighWaterMark"))
        Me.SqlInsertCommand7.Parameters.Add(New System.Data.SqlClient.SqlParameter("@StepRate", System.Data.SqlDbType.Int, 4, "StepRate"))
        '
        'SqlSelectCommand3
        '
        Me.SqlSelectCommand3.CommandText = "SELECT IP, ServiceType, Port, LowWaterMark, HighWaterMark, StepRate FROM ServicePorts"
        Me.SqlSelectCommand3.Connection = Me.ConnectionDestination
        '
        'daOrbsOrigin
        '
        Me.daOrbsOrigin.SelectCommand = Me.OleDbSelectCommand7
        Me.daOrbsOrigin.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "orbsoverride", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("IP", "IP")})})
        '
        'OleDbSelectCommand7
        '
        Me.OleDbSelectCommand7.CommandText = "SELECT IP FROM orbsoverride"
        Me.OleDbSelectCommand7.Connection = Me.ConnectionOrigin
        '
        'daSmtpOverrideOrigin
        '
        Me.daSmtpOverrideOrigin.SelectCommand = Me.OleDbSelectCommand8
        Me.daSmtpOverrideOrigin.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "smtpoverride", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("IP", "IP")})})
        '
        'OleDbSelectCommand8
        '
        Me.OleDbSelectCommand8.CommandText = "SELECT IP FROM smtpoverride"
        Me.OleDbSelectCommand8.Connection = Me.ConnectionOrigin
        '
        'daGlobalBlocksDestination
        '
        Me.daGlobalBlocksDestination.InsertCommand = Me.SqlInsertCommand8
        Me.daGlobalBlocksDestination.SelectCommand = Me.SqlSelectCommand5
        Me.daGlobalBlocksDestination.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "GlobalBlocks", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("Sequence", "Sequence"), New System.Data.Common.DataColumnMapping("IP1Lo", "IP1Lo"), New System.Data.Common.DataColumnMapping("IP1Hi", "IP1Hi"), New System.Data.Common.DataColumnMapping("IP2Lo", "IP2Lo"), New System.Data.Common.DataColumnMapping("IP2Hi", "IP2Hi"), New System.Data.Common.DataColumnMapping("IP3Lo", "IP3Lo"), New System.Data.Common.DataColumnMapping("IP3Hi", "IP3Hi"), New System.Data.Common.DataColumnMapping("IP4Lo", "IP4Lo"), New System.Data.Common.DataColumnMapping("IP4Hi", "IP4Hi"), New System.Data.Common.DataColumnMapping("Banned", "Banned"), New System.Data.Common.DataColumnMapping("NoOpenRelayCheck", "NoOpenRelayCheck"), New System.Data.Common.DataColumnMapping("AllowRelay", "AllowRelay"), New System.Data.Common.DataColumnMapping("LocalOnly", "LocalOnly"), New System.Data.Common.DataColumnMapping("KnownIP", "KnownIP"), New System.Data.Common.DataColumnMapping("NoAuth", "NoAuth")})})
        '
        'SqlInsertCommand8
        '
        Me.SqlInsertCommand8.CommandText = "INSERT INTO GlobalBlocks(Sequence, IP1Lo, IP1Hi, IP2Lo, IP2Hi, IP3Lo, IP3Hi, IP4Lo, IP4Hi, Banned, NoOpenRelayCheck, AllowRelay, LocalOnly, KnownIP, NoAuth) VALUES (@Sequence, @IP1Lo, @IP1Hi, @IP2Lo, @IP2Hi, @IP3Lo, @IP3Hi, @IP4Lo, @IP4Hi, @Banned, @NoOpenRelayCheck, @AllowRelay, @LocalOnly, @KnownIP, @NoAuth); SELECT Sequence, IP1Lo, IP1Hi, IP2Lo, IP2Hi, IP3Lo, IP3Hi, IP4Lo, IP4Hi, Banned, NoOpenRelayCheck, AllowRelay, LocalOnly, KnownIP, NoAuth FROM GlobalBlocks"
        Me.SqlInsertCommand8.Connection = Me.ConnectionDestination
        Me.SqlInsertCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Sequence", System.Data.SqlDbType.Int, 4, "Sequence"))
        Me.SqlInsertCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IP1Lo", System.Data.SqlDbType.Int, 4, "IP1Lo"))
        Me.SqlInsertCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IP1Hi", System.Data.SqlDbType.Int, 4, "IP1Hi"))
        Me.SqlInsertCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IP2Lo", System.Data.SqlDbType.Int, 4, "IP2Lo"))
        Me.SqlInsertCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IP2Hi", System.Data.SqlDbType.Int, 4, "IP2Hi"))
        Me.SqlInsertCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IP3Lo", System.Data.SqlDbType.Int, 4, "IP3Lo"))
        Me.SqlInsertCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IP3Hi", System.Data.SqlDbType.Int, 4, "IP3Hi"))
        Me.SqlInsertCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IP4Lo", System.Data.SqlDbType.Int, 4, "IP4Lo"))
        Me.SqlInsertCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IP4Hi", System.Data.SqlDbType.Int, 4, "IP4Hi"))
        Me.SqlInsertCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Banned", System.Data.SqlDbType.Bit, 1, "Banned"))
        Me.SqlInsertCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@NoOpenRelayCheck", System.Data.SqlDbType.Bit, 1, "NoOpenRelayCheck"))
        Me.SqlInsertCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AllowRelay", System.Data.SqlDbType.Bit, 1, "AllowRelay"))
        Me.SqlInsertCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LocalOnly", System.Data.SqlDbType.Bit, 1, "LocalOnly"))
        Me.SqlInsertCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@KnownIP", System.Data.SqlDbType.Bit, 1, "KnownIP"))
        Me.SqlInsertCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@NoAuth", System.Data.SqlDbType.Bit, 1, "NoAuth"))
        '
        'SqlSelectCommand5
        '
        Me.SqlSelectCommand5.CommandText = "SELECT Sequence, IP1Lo, IP1Hi, IP2Lo, IP2Hi, IP3Lo, IP3Hi, IP4Lo, IP4Hi, Banned, NoOpenRelayCheck, AllowRelay, LocalOnly, KnownIP, NoAuth FROM GlobalBlocks"
        Me.SqlSelectCommand5.Connection = Me.ConnectionDestination
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label10, Me.txtLocalPassword, Me.CheckBoxNTAuthDest, Me.txtDestHost, Me.Label9, Me.txtDestDBName, Me.Label8, Me.txtDestUserName, Me.Label7, Me.Label6})
        Me.GroupBox2.Location = New System.Drawing.Point(392, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(328, 256)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Connection Info Destination Database."
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(16, 24)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(280, 56)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "If you are installing MailMax 5.0 to the Microsoft Desktop Engine then only provide the SA password you specified in the install wizard."
        '
        'CheckBoxNTAuthDest
        '
        Me.CheckBoxNTAuthDest.Location = New System.Drawing.Point(96, 128)
        Me.CheckBoxNTAuthDest.Name = "CheckBoxNTAuthDest"
        Me.CheckBoxNTAuthDest.Size = New System.Drawing.Size(120, 24)
        Me.CheckBoxNTAuthDest.TabIndex = 3
        Me.CheckBoxNTAuthDest.Text = "NT Authentication"
        '
        'txtDestHost
        '
        Me.txtDestHost.Location = New System.Drawing.Point(96, 96)
        Me.txtDestHost.Name = "txtDestHost"
        Me.txtDestHost.Size = New System.Drawing.Size(224, 20)
        Me.txtDestHost.TabIndex = 2
        Me.txtDestHost.Text = "127.0.0.1\MAILMAX5"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(8, 104)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(91, 13)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Host Name or IP:"
        '
        'txtDestDBName
        '
        Me.txtDestDBName.Location = New System.Drawing.Point(96, 224)
        Me.txtDestDBName.Name = "txtDestDBName"
        Me.txtDestDBName.Size = New System.Drawing.Size(224, 20)
        Me.txtDestDBName.TabIndex = 9
        Me.txtDestDBName.Text = "MAILMAX5"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(10, 232)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(89, 13)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "Database Name:"
        '
        'txtDestUserName
        '
        Me.txtDestUserName.Location = New System.Drawing.Point(96, 160)
        Me.txtDestUserName.Name = "txtDestUserName"
        Me.txtDestUserName.Size = New System.Drawing.Size(224, 20)
        Me.txtDestUserName.TabIndex = 5
        Me.txtDestUserName.Text = "sa"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(38, 168)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(61, 13)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "UserName:"
        '
        'StatusBar1
        '
        Me.StatusBar1.Location = New System.Drawing.Point(0, 297)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Size = New System.Drawing.Size(730, 22)
        Me.StatusBar1.TabIndex = 6
        Me.StatusBar1.Text = "Ready"
        '
        'daAdminListOrigin
        '
        Me.daAdminListOrigin.SelectCommand = Me.OleDbSelectCommand9
        Me.daAdminListOrigin.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "ADMINLIST", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("UserID", "UserID"), New System.Data.Common.DataColumnMapping("DomainID", "DomainID")})})
        '
        'OleDbSelectCommand9
        '
        Me.OleDbSelectCommand9.CommandText = "SELECT UserID, DomainID FROM ADMINLIST"
        Me.OleDbSelectCommand9.Connection = Me.ConnectionOrigin
        '
        'daAdminListDestination
        '
        Me.daAdminListDestination.InsertCommand = Me.SqlInsertCommand9
        Me.daAdminListDestination.SelectCommand = Me.SqlSelectCommand7
        Me.daAdminListDestination.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "AdminList", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("UserID", "UserID"), New System.Data.Common.DataColumnMapping("DomainID", "DomainID")})})
        '
        'SqlInsertCommand9
        '
        Me.SqlInsertCommand9.CommandText = "INSERT INTO AdminList(UserID, DomainID) VALUES (@UserID, @DomainID); SELECT UserID, DomainID FROM AdminList"
        Me.SqlInsertCommand9.Connection = Me.ConnectionDestination
        Me.SqlInsertCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserID", System.Data.SqlDbType.Int, 4, "UserID"))
        Me.SqlInsertCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DomainID", System.Data.SqlDbType.Int, 4, "DomainID"))
        '
        'SqlSelectCommand7
        '
        Me.SqlSelectCommand7.CommandText = "SELECT UserID, DomainID FROM AdminList"
        Me.SqlSelectCommand7.Connection = Me.ConnectionDestination
        '
        'Form1
        '
        Me.AcceptButton = Me.btnConvert
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(730, 319)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.StatusBar1, Me.GroupBox2, Me.btnCancel, Me.GroupBox1, Me.btnConvert})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "Form1"
        Me.Text = "4.x to 5.0 Conversion"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
