-- The 5.0 database, as the destination commands of Form1 use it.
CREATE TABLE Domains (
    ID int IDENTITY(1,1) PRIMARY KEY,
    DomainName nvarchar(255) NOT NULL,
    Dir nvarchar(255) NULL,
    AccountLimit int NOT NULL,
    DomainType tinyint NOT NULL,
    DeliveryAddress nvarchar(255) NULL,
    SmartHosting tinyint NOT NULL,
    SmartHostAddress nvarchar(255) NULL,
    DefaultDiskLimit int NOT NULL,
    SendLimitMessages int NOT NULL,
    SendLimitBytes int NOT NULL,
    DisableSMTPFlag bit NOT NULL,
    DisablePop3Flag bit NOT NULL,
    DisableImap4Flag bit NOT NULL,
    HousekeepingType tinyint NOT NULL,
    HousekeepingThresh int NOT NULL,
    CatchAll int NOT NULL,
    OverlimitNotice tinyint NOT NULL,
    Overlimit int NOT NULL,
    BlankPasswordSetting tinyint NOT NULL
);

CREATE TABLE Users (
    ID int IDENTITY(1,1) PRIMARY KEY,
    UserName nvarchar(64) NOT NULL,
    DomainID int NOT NULL,
    Password nvarchar(24) NULL,
    FirstName nvarchar(50) NULL,
    LastName nvarchar(50) NULL,
    Type tinyint NULL,
    DiskLimit int NOT NULL,
    RemoteAdminFlag bit NOT NULL,
    DiscardMailFlag bit NOT NULL,
    ForwardMailFlag bit NOT NULL,
    OverrideAuthFlag bit NOT NULL,
    OverrideSendLimit bit NOT NULL,
    SendLimitMessages int NOT NULL,
    SendLimitBytes int NOT NULL,
    HousekeepingType tinyint NOT NULL,
    HousekeepingThresh int NOT NULL,
    LastIP int NOT NULL,
    LastConnectTime int NOT NULL,
    LastSend int NOT NULL,
    MessagesSent int NOT NULL,
    BytesSent int NOT NULL,
    OverlimitWarningSent bit NOT NULL
);

CREATE TABLE DomainAlias (
    DomainID int NOT NULL,
    AliasName nvarchar(255) NOT NULL PRIMARY KEY
);

CREATE TABLE Forwards (
    UserID int NOT NULL,
    EmailAddr nvarchar(255) NOT NULL
);

CREATE TABLE UserAlias (
    UserID int NOT NULL,
    Alias nvarchar(50) NOT NULL,
    DomainID int NOT NULL
);

CREATE TABLE Connections (
    IP int NOT NULL PRIMARY KEY,
    DefaultDomainID int NOT NULL,
    DisplayDomain nvarchar(255) NOT NULL
);

CREATE TABLE ServicePorts (
    IP int NOT NULL,
    ServiceType int NOT NULL,
    Port int NOT NULL,
    LowWaterMark int NOT NULL,
    HighWaterMark int NOT NULL,
    StepRate int NOT NULL
);

CREATE TABLE GlobalBlocks (
    Sequence int NOT NULL,
    IP1Lo int NOT NULL,
    IP1Hi int NOT NULL,
    IP2Lo int NOT NULL,
    IP2Hi int NOT NULL,
    IP3Lo int NOT NULL,
    IP3Hi int NOT NULL,
    IP4Lo int NOT NULL,
    IP4Hi int NOT NULL,
    Banned bit NOT NULL,
    NoOpenRelayCheck bit NOT NULL,
    AllowRelay bit NOT NULL,
    LocalOnly bit NOT NULL,
    KnownIP bit NOT NULL,
    NoAuth bit NOT NULL
);

CREATE TABLE AdminList (
    UserID int NOT NULL,
    DomainID int NOT NULL
);
