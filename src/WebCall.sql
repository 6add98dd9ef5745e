-- WebCall's tables (T-SQL). The stand-in of stubs/TdsServer runs this same file to create its database.
CREATE TABLE MyWebSetting (
    SystemUrl nvarchar(200) NOT NULL,
    SystemWinformLogin_LinkImage nvarchar(200) NOT NULL,
    SystemWinformLogin_LinkUrl nvarchar(200) NOT NULL,
    SystemIcoCountClient int NOT NULL
);

CREATE TABLE MyWebSite (
    SiteID int NOT NULL PRIMARY KEY,
    SiteLoginName nvarchar(50) NOT NULL,
    SiteLoginPassword nvarchar(50) NOT NULL,
    SiteLoginState int NOT NULL DEFAULT 0,
    SiteWebIcoStats nvarchar(10) NOT NULL DEFAULT 'Off',
    SiteContactTrueName nvarchar(50) NOT NULL DEFAULT '',
    SiteContactTel nvarchar(50) NOT NULL DEFAULT '',
    SiteContactMail nvarchar(100) NOT NULL DEFAULT '',
    SiteWebName nvarchar(100) NOT NULL DEFAULT '',
    SiteWebURL nvarchar(200) NOT NULL DEFAULT '',
    SiteWebURL_BK nvarchar(200) NOT NULL DEFAULT '',
    SiteWebUpFile int NOT NULL DEFAULT 0,
    SiteWebUpFile_OpenClient int NOT NULL DEFAULT 0,
    SiteCallIsSendMail int NOT NULL DEFAULT 0,
    SiteWebIcoClient int NOT NULL DEFAULT 0
);

CREATE TABLE MyWebCall (
    CallID int NOT NULL PRIMARY KEY,
    CallWebSiteID int NOT NULL,
    CallWebUserName nvarchar(50) NOT NULL,
    CallWebIsClient int NOT NULL DEFAULT 0,
    CallHist_Service int NOT NULL DEFAULT 0
);

INSERT INTO MyWebSetting (SystemUrl, SystemWinformLogin_LinkImage, SystemWinformLogin_LinkUrl, SystemIcoCountClient)
VALUES ('http://localhost/webcall/', 'http://localhost/webcall/images/login.gif', 'http://localhost/webcall/', 5);
