-- The SpamCenter database as the SQL Server stand-in's MariaDB holds it (stubs/sqlserver,
-- scripts/db-start.sh). MariaDB dialect, loaded into database `spamcenter` with sql_mode=MSSQL:
-- strings in single quotes, uniqueidentifier = CHAR(36) ascii, bit = TINYINT(1), tinyint = TINYINT
-- UNSIGNED, datetime = DATETIME(3), nvarchar(n) = VARCHAR(n), ntext/nvarchar(max) = LONGTEXT,
-- image = LONGBLOB. A T-SQL parameter @X is the procedure parameter p_X; a return value the caller
-- reads is OUT p_RETURN_VALUE. Blocks appended later set their own DELIMITER and end with DELIMITER ;

-- ---------------------------------------------------------------- tables of the datasets
CREATE TABLE Sites (
  siteID CHAR(36) CHARACTER SET ascii NOT NULL PRIMARY KEY,
  adminID CHAR(36) CHARACTER SET ascii NOT NULL,
  name VARCHAR(100) NOT NULL DEFAULT '',
  webURL VARCHAR(200) DEFAULT 'http://localhost/spamcenter',
  maxSpamAge TINYINT UNSIGNED DEFAULT 7,
  allowUserChoiceSpamAge TINYINT(1) DEFAULT 1,
  maxUserSpamAge TINYINT UNSIGNED DEFAULT 30,
  maxSCL TINYINT UNSIGNED DEFAULT 9,
  allowUserSCL TINYINT(1) DEFAULT 1,
  minUserSCL TINYINT UNSIGNED DEFAULT 4,
  emailFrom VARCHAR(100) DEFAULT 'spamcenter@mycorp.com',
  updateIncludeSubjects TINYINT(1) DEFAULT 1,
  updateAllowUserChoice TINYINT(1) DEFAULT 1,
  updateFrequency TINYINT UNSIGNED DEFAULT 1,
  created DATETIME(3) NOT NULL,
  allowShowImages TINYINT(1) DEFAULT 1,
  useAdAuthentication TINYINT(1) DEFAULT 1,
  adServer VARCHAR(75) DEFAULT '',
  adPath VARCHAR(75) DEFAULT '',
  deleteInactiveUsers INT DEFAULT 90,
  domain VARCHAR(75) DEFAULT '',
  logo VARCHAR(100),
  adUser VARCHAR(50),
  adPassword VARCHAR(50)
);

CREATE TABLE DomainsInSites (
  DomainID CHAR(36) CHARACTER SET ascii NOT NULL PRIMARY KEY,
  SiteId CHAR(36) CHARACTER SET ascii NOT NULL,
  Domain VARCHAR(100) NOT NULL UNIQUE
);

CREATE TABLE Agents (
  agentID CHAR(36) CHARACTER SET ascii NOT NULL,
  server VARCHAR(28) NOT NULL,
  active DATETIME(3) NOT NULL
);

CREATE TABLE Activity (
  activityID CHAR(36) CHARACTER SET ascii NOT NULL PRIMARY KEY,
  siteID CHAR(36) CHARACTER SET ascii NOT NULL,
  activityDate DATETIME(3) NOT NULL,
  newMessages INT NOT NULL,
  releasedMessages INT NOT NULL,
  logins INT NOT NULL
);

CREATE TABLE Messages (
  msgID CHAR(36) CHARACTER SET ascii NOT NULL PRIMARY KEY,
  userID CHAR(36) CHARACTER SET ascii,
  sender VARCHAR(300) NOT NULL,
  receivedDate DATETIME(3) NOT NULL,
  SCL TINYINT UNSIGNED NOT NULL,
  subject VARCHAR(80) NOT NULL,
  message LONGTEXT,
  deleted TINYINT(1),
  released DATETIME(3),
  KEY (userID)
);

CREATE TABLE WhiteList (
  id CHAR(36) CHARACTER SET ascii NOT NULL PRIMARY KEY,
  userID CHAR(36) CHARACTER SET ascii NOT NULL,
  address VARCHAR(200),
  domain VARCHAR(100),
  phrase VARCHAR(250),
  KEY (userID)
);

CREATE TABLE BlackList (
  id CHAR(36) CHARACTER SET ascii NOT NULL PRIMARY KEY,
  userID CHAR(36) CHARACTER SET ascii NOT NULL,
  address VARCHAR(200),
  domain VARCHAR(100),
  phrase VARCHAR(250),
  KEY (userID)
);

CREATE TABLE UserGroups (
  groupID CHAR(36) CHARACTER SET ascii NOT NULL PRIMARY KEY,
  userID CHAR(36) CHARACTER SET ascii NOT NULL,
  otherID CHAR(36) CHARACTER SET ascii NOT NULL,
  validated TINYINT(1) NOT NULL,
  confirmationCode VARCHAR(10) DEFAULT '',
  requestDate DATETIME(3) NOT NULL
);

CREATE TABLE Licenses (
  licenseID CHAR(36) CHARACTER SET ascii NOT NULL PRIMARY KEY,
  Serial VARCHAR(4000),
  UserCount INT DEFAULT 0
);

CREATE TABLE Notifications (
  UserId CHAR(36) CHARACTER SET ascii NOT NULL PRIMARY KEY,
  lastMessageSent DATETIME(3) NOT NULL
);

-- the older schema's tables that CreateDB migrates from (int keys)
CREATE TABLE tmp_Users (
  userID INT NOT NULL,
  firstName VARCHAR(50),
  fullName VARCHAR(75),
  netName VARCHAR(50),
  userEmail VARCHAR(75) NOT NULL,
  mailFrequency TINYINT UNSIGNED,
  deleteTime TINYINT UNSIGNED,
  maxSCL TINYINT UNSIGNED DEFAULT 9,
  mailsent DATETIME(3),
  lastLogin DATETIME(3),
  active DATETIME(3),
  displayOptions LONGTEXT
);

CREATE TABLE tmp_Messages (
  msgID INT NOT NULL,
  userID INT NOT NULL,
  sender VARCHAR(100),
  recDate DATETIME(3),
  SCL TINYINT UNSIGNED,
  subject VARCHAR(80),
  message LONGTEXT NOT NULL,
  deleted TINYINT(1),
  released DATETIME(3)
);

CREATE TABLE tmp_Blacklist (
  id INT NOT NULL,
  userID INT NOT NULL,
  address VARCHAR(50),
  domain VARCHAR(50),
  phrase VARCHAR(50)
);

CREATE TABLE tmp_Whitelist (
  id INT NOT NULL,
  userID INT NOT NULL,
  address VARCHAR(100),
  domain VARCHAR(75),
  phrase VARCHAR(50)
);

CREATE TABLE tmp_userGroups (
  groupID INT NOT NULL,
  userID INT NOT NULL,
  otherID INT NOT NULL,
  validated TINYINT(1) NOT NULL,
  confirmationCode VARCHAR(50),
  requestDate DATETIME(3) NOT NULL
);

CREATE TABLE tmp_Activity (
  date DATETIME(3) NOT NULL,
  newMsgs INT NOT NULL,
  releases INT NOT NULL,
  logins INT NOT NULL
);

-- ASP.NET application services (membership, roles, profiles)
CREATE TABLE aspnet_SchemaVersions (
  Feature VARCHAR(128) NOT NULL,
  CompatibleSchemaVersion VARCHAR(128) NOT NULL,
  IsCurrentVersion TINYINT(1) NOT NULL,
  PRIMARY KEY (Feature, CompatibleSchemaVersion)
);
INSERT INTO aspnet_SchemaVersions VALUES ('common', '1', 1), ('membership', '1', 1), ('role manager', '1', 1), ('profile', '1', 1);

CREATE TABLE aspnet_Applications (
  ApplicationName VARCHAR(256) NOT NULL,
  LoweredApplicationName VARCHAR(256) NOT NULL UNIQUE,
  ApplicationId CHAR(36) CHARACTER SET ascii NOT NULL PRIMARY KEY,
  Description VARCHAR(256)
);

CREATE TABLE aspnet_Users (
  ApplicationId CHAR(36) CHARACTER SET ascii NOT NULL,
  UserId CHAR(36) CHARACTER SET ascii NOT NULL PRIMARY KEY,
  UserName VARCHAR(256) NOT NULL,
  LoweredUserName VARCHAR(256) NOT NULL,
  MobileAlias VARCHAR(16) DEFAULT NULL,
  IsAnonymous TINYINT(1) NOT NULL DEFAULT 0,
  LastActivityDate DATETIME(3) NOT NULL,
  UNIQUE (ApplicationId, LoweredUserName)
);

CREATE TABLE aspnet_Membership (
  ApplicationId CHAR(36) CHARACTER SET ascii NOT NULL,
  UserId CHAR(36) CHARACTER SET ascii NOT NULL PRIMARY KEY,
  Password VARCHAR(128) NOT NULL,
  PasswordFormat INT NOT NULL DEFAULT 0,
  PasswordSalt VARCHAR(128) NOT NULL,
  MobilePIN VARCHAR(16),
  Email VARCHAR(256),
  LoweredEmail VARCHAR(256),
  PasswordQuestion VARCHAR(256),
  PasswordAnswer VARCHAR(128),
  IsApproved TINYINT(1) NOT NULL,
  IsLockedOut TINYINT(1) NOT NULL,
  CreateDate DATETIME(3) NOT NULL,
  LastLoginDate DATETIME(3) NOT NULL,
  LastPasswordChangedDate DATETIME(3) NOT NULL,
  LastLockoutDate DATETIME(3) NOT NULL,
  LastMailSent DATETIME(3),
  FailedPasswordAttemptCount INT NOT NULL,
  FailedPasswordAttemptWindowStart DATETIME(3) NOT NULL,
  FailedPasswordAnswerAttemptCount INT NOT NULL,
  FailedPasswordAnswerAttemptWindowStart DATETIME(3) NOT NULL,
  Comment LONGTEXT,
  KEY (ApplicationId, LoweredEmail)
);

CREATE TABLE aspnet_Roles (
  ApplicationId CHAR(36) CHARACTER SET ascii NOT NULL,
  RoleId CHAR(36) CHARACTER SET ascii NOT NULL PRIMARY KEY,
  RoleName VARCHAR(256) NOT NULL,
  LoweredRoleName VARCHAR(256) NOT NULL,
  Description VARCHAR(256),
  UNIQUE (ApplicationId, LoweredRoleName)
);

CREATE TABLE aspnet_UsersInRoles (
  UserId CHAR(36) CHARACTER SET ascii NOT NULL,
  RoleId CHAR(36) CHARACTER SET ascii NOT NULL,
  PRIMARY KEY (UserId, RoleId)
);

CREATE TABLE aspnet_Profile (
  UserId CHAR(36) CHARACTER SET ascii NOT NULL PRIMARY KEY,
  PropertyNames LONGTEXT NOT NULL,
  PropertyValuesString LONGTEXT NOT NULL,
  PropertyValuesBinary LONGBLOB NOT NULL,
  LastUpdatedDate DATETIME(3) NOT NULL
);

-- ---------------------------------------------------------------- procedures
DELIMITER //

CREATE PROCEDURE GetSiteInfo(p_siteID CHAR(36) CHARACTER SET ascii)
SELECT * FROM Sites WHERE siteID = p_siteID //

CREATE PROCEDURE GetLicenses()
SELECT Serial FROM Licenses //

CREATE PROCEDURE CountTotalUsers()
BEGIN
  DECLARE v_n INT;
  SELECT COUNT(*) INTO v_n FROM aspnet_Membership;
  SELECT v_n;
END //

-- what Mono's SqlMembershipProvider, SqlRoleProvider and SqlProfileProvider call
CREATE PROCEDURE aspnet_CheckSchemaVersion(p_Feature VARCHAR(128), p_CompatibleSchemaVersion VARCHAR(128), OUT p_RETURN_VALUE INT)
SET p_RETURN_VALUE = IF(EXISTS(SELECT * FROM aspnet_SchemaVersions WHERE Feature = LOWER(p_Feature)
  AND CompatibleSchemaVersion = p_CompatibleSchemaVersion), 0, 1) //

CREATE PROCEDURE aspnet_Applications_CreateApplication(p_ApplicationName VARCHAR(256), OUT p_ApplicationId CHAR(36) CHARACTER SET ascii)
BEGIN
  SET p_ApplicationId = (SELECT ApplicationId FROM aspnet_Applications WHERE LoweredApplicationName = LOWER(p_ApplicationName));
  IF p_ApplicationId IS NULL THEN
    SET p_ApplicationId = UUID();
    INSERT INTO aspnet_Applications (ApplicationName, LoweredApplicationName, ApplicationId)
      VALUES (p_ApplicationName, LOWER(p_ApplicationName), p_ApplicationId);
  END IF;
END //

-- the user's id, NULL when the application or user is missing
CREATE FUNCTION aspnet_UserId(p_ApplicationName VARCHAR(256), p_UserName VARCHAR(256)) RETURNS CHAR(36) CHARACTER SET ascii
RETURN (SELECT u.UserId FROM aspnet_Applications a JOIN aspnet_Users u ON u.ApplicationId = a.ApplicationId
  WHERE a.LoweredApplicationName = LOWER(p_ApplicationName) AND u.LoweredUserName = LOWER(p_UserName)) //

CREATE FUNCTION aspnet_RoleId(p_ApplicationName VARCHAR(256), p_RoleName VARCHAR(256)) RETURNS CHAR(36) CHARACTER SET ascii
RETURN (SELECT r.RoleId FROM aspnet_Applications a JOIN aspnet_Roles r ON r.ApplicationId = a.ApplicationId
  WHERE a.LoweredApplicationName = LOWER(p_ApplicationName) AND r.LoweredRoleName = LOWER(p_RoleName)) //

CREATE PROCEDURE aspnet_Membership_CreateUser(p_ApplicationName VARCHAR(256), p_UserName VARCHAR(256),
  p_Password VARCHAR(128), p_PasswordSalt VARCHAR(128), p_Email VARCHAR(256), p_PasswordQuestion VARCHAR(256),
  p_PasswordAnswer VARCHAR(128), p_IsApproved TINYINT(1), p_CurrentTimeUtc DATETIME(3), p_CreateDate DATETIME(3),
  p_UniqueEmail INT, p_PasswordFormat INT, INOUT p_UserId CHAR(36) CHARACTER SET ascii, OUT p_RETURN_VALUE INT)
proc: BEGIN
  DECLARE v_app, v_id CHAR(36) CHARACTER SET ascii;
  DECLARE v_now DATETIME(3) DEFAULT IFNULL(p_CurrentTimeUtc, UTC_TIMESTAMP(3));
  CALL aspnet_Applications_CreateApplication(p_ApplicationName, v_app);
  SET v_id = aspnet_UserId(p_ApplicationName, p_UserName);
  IF v_id IS NULL THEN
    IF p_UserId IS NOT NULL AND EXISTS(SELECT * FROM aspnet_Users WHERE UserId = p_UserId) THEN
      SET p_RETURN_VALUE = 10; LEAVE proc;
    END IF;
    SET v_id = IFNULL(p_UserId, UUID());
    INSERT INTO aspnet_Users (ApplicationId, UserId, UserName, LoweredUserName, IsAnonymous, LastActivityDate)
      VALUES (v_app, v_id, p_UserName, LOWER(p_UserName), 0, v_now);
  ELSEIF (p_UserId IS NOT NULL AND p_UserId <> v_id) OR EXISTS(SELECT * FROM aspnet_Membership WHERE UserId = v_id) THEN
    SET p_RETURN_VALUE = 6; LEAVE proc;
  END IF;
  IF IFNULL(p_UniqueEmail, 0) = 1 AND EXISTS(SELECT * FROM aspnet_Membership WHERE ApplicationId = v_app AND LoweredEmail = LOWER(p_Email)) THEN
    SET p_RETURN_VALUE = 7; LEAVE proc;
  END IF;
  INSERT INTO aspnet_Membership (ApplicationId, UserId, Password, PasswordSalt, Email, LoweredEmail, PasswordQuestion,
      PasswordAnswer, PasswordFormat, IsApproved, IsLockedOut, CreateDate, LastLoginDate, LastPasswordChangedDate,
      LastLockoutDate, FailedPasswordAttemptCount, FailedPasswordAttemptWindowStart, FailedPasswordAnswerAttemptCount,
      FailedPasswordAnswerAttemptWindowStart)
    VALUES (v_app, v_id, p_Password, p_PasswordSalt, p_Email, LOWER(p_Email), p_PasswordQuestion, p_PasswordAnswer,
      IFNULL(p_PasswordFormat, 0), p_IsApproved, 0, v_now, v_now, v_now, '1754-01-01', 0, '1754-01-01', 0, '1754-01-01');
  SET p_UserId = v_id, p_RETURN_VALUE = 0;
END //

-- one user's row as the provider reads it; p_ById selects UserName instead of UserId in column 8
CREATE PROCEDURE aspnet_Membership_SelectUser(p_UserId CHAR(36) CHARACTER SET ascii, p_ById INT)
IF p_ById = 1 THEN
  SELECT m.Email, m.PasswordQuestion, m.Comment, m.IsApproved, m.CreateDate, m.LastLoginDate, u.LastActivityDate,
    m.LastPasswordChangedDate, u.UserName, m.IsLockedOut, m.LastLockoutDate
  FROM aspnet_Users u JOIN aspnet_Membership m ON m.UserId = u.UserId WHERE u.UserId = p_UserId;
ELSE
  SELECT m.Email, m.PasswordQuestion, m.Comment, m.IsApproved, m.CreateDate, m.LastLoginDate, u.LastActivityDate,
    m.LastPasswordChangedDate, u.UserId, m.IsLockedOut, m.LastLockoutDate
  FROM aspnet_Users u JOIN aspnet_Membership m ON m.UserId = u.UserId WHERE u.UserId = p_UserId;
END IF //

CREATE PROCEDURE aspnet_Membership_GetUserByName(p_ApplicationName VARCHAR(256), p_UserName VARCHAR(256),
  p_CurrentTimeUtc DATETIME(3), p_UpdateLastActivity TINYINT(1), OUT p_RETURN_VALUE INT)
BEGIN
  DECLARE v_id CHAR(36) CHARACTER SET ascii DEFAULT aspnet_UserId(p_ApplicationName, p_UserName);
  IF p_UpdateLastActivity = 1 THEN
    UPDATE aspnet_Users SET LastActivityDate = p_CurrentTimeUtc WHERE UserId = v_id;
  END IF;
  CALL aspnet_Membership_SelectUser(v_id, 0);
  SET p_RETURN_VALUE = IF(EXISTS(SELECT * FROM aspnet_Membership WHERE UserId = v_id), 0, -1);
END //

CREATE PROCEDURE aspnet_Membership_GetUserByUserId(p_UserId CHAR(36) CHARACTER SET ascii, p_CurrentTimeUtc DATETIME(3),
  p_UpdateLastActivity TINYINT(1), OUT p_RETURN_VALUE INT)
BEGIN
  IF p_UpdateLastActivity = 1 THEN
    UPDATE aspnet_Users SET LastActivityDate = p_CurrentTimeUtc WHERE UserId = p_UserId;
  END IF;
  CALL aspnet_Membership_SelectUser(p_UserId, 1);
  SET p_RETURN_VALUE = IF(EXISTS(SELECT * FROM aspnet_Membership WHERE UserId = p_UserId), 0, -1);
END //

CREATE PROCEDURE aspnet_Membership_GetUserByEmail(p_ApplicationName VARCHAR(256), p_Email VARCHAR(256), OUT p_RETURN_VALUE INT)
BEGIN
  SELECT u.UserName FROM aspnet_Applications a JOIN aspnet_Users u ON u.ApplicationId = a.ApplicationId
    JOIN aspnet_Membership m ON m.UserId = u.UserId
  WHERE a.LoweredApplicationName = LOWER(p_ApplicationName) AND (m.LoweredEmail = LOWER(p_Email) OR (p_Email IS NULL AND m.Email IS NULL));
  SET p_RETURN_VALUE = IF(FOUND_ROWS() > 0, 0, 1);
END //

CREATE PROCEDURE aspnet_Membership_GetPasswordWithFormat(p_ApplicationName VARCHAR(256), p_UserName VARCHAR(256),
  p_UpdateLastLoginActivityDate TINYINT(1), p_CurrentTimeUtc DATETIME(3), OUT p_RETURN_VALUE INT)
proc: BEGIN
  DECLARE v_id CHAR(36) CHARACTER SET ascii DEFAULT aspnet_UserId(p_ApplicationName, p_UserName);
  DECLARE v_locked, v_approved TINYINT(1);
  SELECT IsLockedOut, IsApproved INTO v_locked, v_approved FROM aspnet_Membership WHERE UserId = v_id;
  IF v_locked IS NULL THEN SET p_RETURN_VALUE = 1; LEAVE proc; END IF;
  IF v_locked = 1 THEN SET p_RETURN_VALUE = 99; LEAVE proc; END IF;
  SELECT m.Password, m.PasswordFormat, m.PasswordSalt, m.FailedPasswordAttemptCount, m.FailedPasswordAnswerAttemptCount,
    m.IsApproved, m.LastLoginDate, u.LastActivityDate
  FROM aspnet_Users u JOIN aspnet_Membership m ON m.UserId = u.UserId WHERE u.UserId = v_id;
  IF p_UpdateLastLoginActivityDate = 1 AND v_approved = 1 THEN
    UPDATE aspnet_Membership SET LastLoginDate = p_CurrentTimeUtc WHERE UserId = v_id;
    UPDATE aspnet_Users SET LastActivityDate = p_CurrentTimeUtc WHERE UserId = v_id;
  END IF;
  SET p_RETURN_VALUE = 0;
END //

-- counts a wrong password (p_Answer = 0) or password answer (p_Answer = 1) and locks the user at the limit
CREATE PROCEDURE aspnet_Membership_FailedAttempt(p_UserId CHAR(36) CHARACTER SET ascii, p_Answer INT,
  p_MaxInvalidPasswordAttempts INT, p_PasswordAttemptWindow INT, p_CurrentTimeUtc DATETIME(3))
BEGIN
  DECLARE v_count INT;
  DECLARE v_start DATETIME(3);
  SELECT IF(p_Answer = 1, FailedPasswordAnswerAttemptCount, FailedPasswordAttemptCount),
    IF(p_Answer = 1, FailedPasswordAnswerAttemptWindowStart, FailedPasswordAttemptWindowStart)
    INTO v_count, v_start FROM aspnet_Membership WHERE UserId = p_UserId;
  SET v_count = IF(p_CurrentTimeUtc > v_start + INTERVAL p_PasswordAttemptWindow MINUTE, 1, v_count + 1);
  UPDATE aspnet_Membership SET
    FailedPasswordAttemptCount = IF(p_Answer = 1, FailedPasswordAttemptCount, v_count),
    FailedPasswordAttemptWindowStart = IF(p_Answer = 1, FailedPasswordAttemptWindowStart, p_CurrentTimeUtc),
    FailedPasswordAnswerAttemptCount = IF(p_Answer = 1, v_count, FailedPasswordAnswerAttemptCount),
    FailedPasswordAnswerAttemptWindowStart = IF(p_Answer = 1, p_CurrentTimeUtc, FailedPasswordAnswerAttemptWindowStart),
    IsLockedOut = v_count >= p_MaxInvalidPasswordAttempts,
    LastLockoutDate = IF(v_count >= p_MaxInvalidPasswordAttempts, p_CurrentTimeUtc, LastLockoutDate)
  WHERE UserId = p_UserId;
END //

CREATE PROCEDURE aspnet_Membership_UpdateUserInfo(p_ApplicationName VARCHAR(256), p_UserName VARCHAR(256),
  p_IsPasswordCorrect TINYINT(1), p_UpdateLastLoginActivityDate TINYINT(1), p_MaxInvalidPasswordAttempts INT,
  p_PasswordAttemptWindow INT, p_CurrentTimeUtc DATETIME(3), p_LastLoginDate DATETIME(3), p_LastActivityDate DATETIME(3),
  OUT p_RETURN_VALUE INT)
proc: BEGIN
  DECLARE v_id CHAR(36) CHARACTER SET ascii DEFAULT aspnet_UserId(p_ApplicationName, p_UserName);
  DECLARE v_locked TINYINT(1);
  SELECT IsLockedOut INTO v_locked FROM aspnet_Membership WHERE UserId = v_id;
  IF v_locked IS NULL THEN SET p_RETURN_VALUE = 1; LEAVE proc; END IF;
  IF v_locked = 1 THEN SET p_RETURN_VALUE = 2; LEAVE proc; END IF;
  IF p_IsPasswordCorrect = 0 THEN
    CALL aspnet_Membership_FailedAttempt(v_id, 0, p_MaxInvalidPasswordAttempts, p_PasswordAttemptWindow, p_CurrentTimeUtc);
  ELSE
    UPDATE aspnet_Membership SET FailedPasswordAttemptCount = 0, FailedPasswordAttemptWindowStart = '1754-01-01',
      FailedPasswordAnswerAttemptCount = 0, FailedPasswordAnswerAttemptWindowStart = '1754-01-01' WHERE UserId = v_id;
  END IF;
  IF p_UpdateLastLoginActivityDate = 1 THEN
    UPDATE aspnet_Membership SET LastLoginDate = p_LastLoginDate WHERE UserId = v_id;
    UPDATE aspnet_Users SET LastActivityDate = p_LastActivityDate WHERE UserId = v_id;
  END IF;
  SET p_RETURN_VALUE = 0;
END //

-- p_RETURN_VALUE: 1 no such user, 99 locked out, 3 wrong answer (counted), 0 the answer holds (or none was asked)
CREATE PROCEDURE aspnet_Membership_CheckAnswer(p_UserId CHAR(36) CHARACTER SET ascii, p_PasswordAnswer VARCHAR(128),
  p_MaxInvalidPasswordAttempts INT, p_PasswordAttemptWindow INT, p_CurrentTimeUtc DATETIME(3), OUT p_RETURN_VALUE INT)
proc: BEGIN
  DECLARE v_locked TINYINT(1);
  DECLARE v_answer VARCHAR(128);
  SELECT IsLockedOut, PasswordAnswer INTO v_locked, v_answer FROM aspnet_Membership WHERE UserId = p_UserId;
  IF v_locked IS NULL THEN SET p_RETURN_VALUE = 1; LEAVE proc; END IF;
  IF v_locked = 1 THEN SET p_RETURN_VALUE = 99; LEAVE proc; END IF;
  IF p_PasswordAnswer IS NOT NULL AND NOT (v_answer <=> p_PasswordAnswer) THEN
    CALL aspnet_Membership_FailedAttempt(p_UserId, 1, p_MaxInvalidPasswordAttempts, p_PasswordAttemptWindow, p_CurrentTimeUtc);
    SET p_RETURN_VALUE = 3; LEAVE proc;
  END IF;
  UPDATE aspnet_Membership SET FailedPasswordAnswerAttemptCount = 0, FailedPasswordAnswerAttemptWindowStart = '1754-01-01'
    WHERE UserId = p_UserId;
  SET p_RETURN_VALUE = 0;
END //

CREATE PROCEDURE aspnet_Membership_GetPassword(p_ApplicationName VARCHAR(256), p_UserName VARCHAR(256),
  p_MaxInvalidPasswordAttempts INT, p_PasswordAttemptWindow INT, p_CurrentTimeUtc DATETIME(3), p_PasswordAnswer VARCHAR(128),
  OUT p_RETURN_VALUE INT)
BEGIN
  DECLARE v_id CHAR(36) CHARACTER SET ascii DEFAULT aspnet_UserId(p_ApplicationName, p_UserName);
  CALL aspnet_Membership_CheckAnswer(v_id, p_PasswordAnswer, p_MaxInvalidPasswordAttempts, p_PasswordAttemptWindow,
    p_CurrentTimeUtc, p_RETURN_VALUE);
  IF p_RETURN_VALUE = 0 THEN
    SELECT Password, PasswordFormat FROM aspnet_Membership WHERE UserId = v_id;
  END IF;
END //

CREATE PROCEDURE aspnet_Membership_ResetPassword(p_ApplicationName VARCHAR(256), p_UserName VARCHAR(256),
  p_NewPassword VARCHAR(128), p_MaxInvalidPasswordAttempts INT, p_PasswordAttemptWindow INT, p_PasswordSalt VARCHAR(128),
  p_CurrentTimeUtc DATETIME(3), p_PasswordFormat INT, p_PasswordAnswer VARCHAR(128), OUT p_RETURN_VALUE INT)
BEGIN
  DECLARE v_id CHAR(36) CHARACTER SET ascii DEFAULT aspnet_UserId(p_ApplicationName, p_UserName);
  CALL aspnet_Membership_CheckAnswer(v_id, p_PasswordAnswer, p_MaxInvalidPasswordAttempts, p_PasswordAttemptWindow,
    p_CurrentTimeUtc, p_RETURN_VALUE);
  IF p_RETURN_VALUE = 0 THEN
    UPDATE aspnet_Membership SET Password = p_NewPassword, PasswordFormat = IFNULL(p_PasswordFormat, 0),
      PasswordSalt = p_PasswordSalt, LastPasswordChangedDate = p_CurrentTimeUtc WHERE UserId = v_id;
  END IF;
END //

CREATE PROCEDURE aspnet_Membership_SetPassword(p_ApplicationName VARCHAR(256), p_UserName VARCHAR(256),
  p_NewPassword VARCHAR(128), p_PasswordSalt VARCHAR(128), p_CurrentTimeUtc DATETIME(3), p_PasswordFormat INT,
  OUT p_RETURN_VALUE INT)
BEGIN
  UPDATE aspnet_Membership SET Password = p_NewPassword, PasswordFormat = IFNULL(p_PasswordFormat, 0),
    PasswordSalt = p_PasswordSalt, LastPasswordChangedDate = p_CurrentTimeUtc
  WHERE UserId = aspnet_UserId(p_ApplicationName, p_UserName);
  SET p_RETURN_VALUE = IF(ROW_COUNT() > 0, 0, 1);
END //

CREATE PROCEDURE aspnet_Membership_ChangePasswordQuestionAndAnswer(p_ApplicationName VARCHAR(256), p_UserName VARCHAR(256),
  p_NewPasswordQuestion VARCHAR(256), p_NewPasswordAnswer VARCHAR(128), OUT p_RETURN_VALUE INT)
BEGIN
  UPDATE aspnet_Membership SET PasswordQuestion = p_NewPasswordQuestion, PasswordAnswer = p_NewPasswordAnswer
  WHERE UserId = aspnet_UserId(p_ApplicationName, p_UserName);
  SET p_RETURN_VALUE = IF(ROW_COUNT() > 0, 0, 1);
END //

CREATE PROCEDURE aspnet_Membership_UnlockUser(p_ApplicationName VARCHAR(256), p_UserName VARCHAR(256), OUT p_RETURN_VALUE INT)
BEGIN
  UPDATE aspnet_Membership SET IsLockedOut = 0, FailedPasswordAttemptCount = 0, FailedPasswordAttemptWindowStart = '1754-01-01',
    FailedPasswordAnswerAttemptCount = 0, FailedPasswordAnswerAttemptWindowStart = '1754-01-01', LastLockoutDate = '1754-01-01'
  WHERE UserId = aspnet_UserId(p_ApplicationName, p_UserName);
  SET p_RETURN_VALUE = IF(ROW_COUNT() > 0, 0, 1);
END //

CREATE PROCEDURE aspnet_Membership_UpdateUser(p_ApplicationName VARCHAR(256), p_UserName VARCHAR(256), p_Email VARCHAR(256),
  p_Comment LONGTEXT, p_IsApproved TINYINT(1), p_LastLoginDate DATETIME(3), p_LastActivityDate DATETIME(3),
  p_UniqueEmail INT, p_CurrentTimeUtc DATETIME(3), OUT p_RETURN_VALUE INT)
proc: BEGIN
  DECLARE v_id CHAR(36) CHARACTER SET ascii DEFAULT aspnet_UserId(p_ApplicationName, p_UserName);
  IF NOT EXISTS(SELECT * FROM aspnet_Membership WHERE UserId = v_id) THEN SET p_RETURN_VALUE = 1; LEAVE proc; END IF;
  IF IFNULL(p_UniqueEmail, 0) = 1 AND EXISTS(SELECT * FROM aspnet_Membership m JOIN aspnet_Users u ON u.UserId = v_id
      WHERE m.ApplicationId = u.ApplicationId AND m.UserId <> v_id AND m.LoweredEmail = LOWER(p_Email)) THEN
    SET p_RETURN_VALUE = 7; LEAVE proc;
  END IF;
  UPDATE aspnet_Users SET LastActivityDate = p_LastActivityDate WHERE UserId = v_id;
  UPDATE aspnet_Membership SET Email = p_Email, LoweredEmail = LOWER(p_Email), Comment = p_Comment,
    IsApproved = p_IsApproved, LastLoginDate = p_LastLoginDate WHERE UserId = v_id;
  SET p_RETURN_VALUE = 0;
END //

-- a page of users matching the patterns (NULL matches all); p_RETURN_VALUE is the number of all matches
CREATE PROCEDURE aspnet_Membership_FindUsers(p_ApplicationName VARCHAR(256), p_UserNameToMatch VARCHAR(256),
  p_EmailToMatch VARCHAR(256), p_PageIndex INT, p_PageSize INT, OUT p_RETURN_VALUE INT)
BEGIN
  DECLARE v_offset INT DEFAULT p_PageIndex * p_PageSize;
  SELECT u.UserName, m.Email, m.PasswordQuestion, m.Comment, m.IsApproved, m.CreateDate, m.LastLoginDate,
    u.LastActivityDate, m.LastPasswordChangedDate, u.UserId, m.IsLockedOut, m.LastLockoutDate
  FROM aspnet_Applications a JOIN aspnet_Users u ON u.ApplicationId = a.ApplicationId JOIN aspnet_Membership m ON m.UserId = u.UserId
  WHERE a.LoweredApplicationName = LOWER(p_ApplicationName)
    AND (p_UserNameToMatch IS NULL OR u.LoweredUserName LIKE LOWER(p_UserNameToMatch))
    AND (p_EmailToMatch IS NULL OR m.LoweredEmail LIKE LOWER(p_EmailToMatch))
  ORDER BY u.UserName LIMIT v_offset, p_PageSize;
  SELECT COUNT(*) INTO p_RETURN_VALUE
  FROM aspnet_Applications a JOIN aspnet_Users u ON u.ApplicationId = a.ApplicationId JOIN aspnet_Membership m ON m.UserId = u.UserId
  WHERE a.LoweredApplicationName = LOWER(p_ApplicationName)
    AND (p_UserNameToMatch IS NULL OR u.LoweredUserName LIKE LOWER(p_UserNameToMatch))
    AND (p_EmailToMatch IS NULL OR m.LoweredEmail LIKE LOWER(p_EmailToMatch));
END //

CREATE PROCEDURE aspnet_Membership_GetAllUsers(p_ApplicationName VARCHAR(256), p_PageIndex INT, p_PageSize INT, OUT p_RETURN_VALUE INT)
CALL aspnet_Membership_FindUsers(p_ApplicationName, NULL, NULL, p_PageIndex, p_PageSize, p_RETURN_VALUE) //

CREATE PROCEDURE aspnet_Membership_FindUsersByName(p_ApplicationName VARCHAR(256), p_UserNameToMatch VARCHAR(256),
  p_PageIndex INT, p_PageSize INT, OUT p_RETURN_VALUE INT)
CALL aspnet_Membership_FindUsers(p_ApplicationName, p_UserNameToMatch, NULL, p_PageIndex, p_PageSize, p_RETURN_VALUE) //

CREATE PROCEDURE aspnet_Membership_FindUsersByEmail(p_ApplicationName VARCHAR(256), p_EmailToMatch VARCHAR(256),
  p_PageIndex INT, p_PageSize INT, OUT p_RETURN_VALUE INT)
CALL aspnet_Membership_FindUsers(p_ApplicationName, NULL, IFNULL(p_EmailToMatch, ''), p_PageIndex, p_PageSize, p_RETURN_VALUE) //

-- Mono's provider sends the time as text, in the invariant culture's form ("12/14/2026 18:52:00")
CREATE PROCEDURE aspnet_Membership_GetNumberOfUsersOnline(p_ApplicationName VARCHAR(256), p_MinutesSinceLastInActive INT,
  p_CurrentTimeUtc VARCHAR(32), OUT p_RETURN_VALUE INT)
BEGIN
  SELECT COUNT(*) INTO p_RETURN_VALUE FROM aspnet_Applications a JOIN aspnet_Users u ON u.ApplicationId = a.ApplicationId
    JOIN aspnet_Membership m ON m.UserId = u.UserId
  WHERE a.LoweredApplicationName = LOWER(p_ApplicationName)
    AND u.LastActivityDate > STR_TO_DATE(p_CurrentTimeUtc, '%m/%d/%Y %H:%i:%s') - INTERVAL p_MinutesSinceLastInActive MINUTE;
  SELECT p_RETURN_VALUE;
END //

-- p_TablesToDeleteFrom: 1 membership, 2 roles, 4 profile, 8 web parts; all of them also deletes the user
CREATE PROCEDURE aspnet_Users_DeleteUser(p_ApplicationName VARCHAR(256), p_UserName VARCHAR(256), p_TablesToDeleteFrom INT,
  OUT p_NumTablesDeletedFrom INT, OUT p_RETURN_VALUE INT)
BEGIN
  DECLARE v_id CHAR(36) CHARACTER SET ascii DEFAULT aspnet_UserId(p_ApplicationName, p_UserName);
  SET p_NumTablesDeletedFrom = 0;
  IF p_TablesToDeleteFrom & 1 THEN
    DELETE FROM aspnet_Membership WHERE UserId = v_id;
    SET p_NumTablesDeletedFrom = p_NumTablesDeletedFrom + (ROW_COUNT() > 0);
  END IF;
  IF p_TablesToDeleteFrom & 2 THEN
    DELETE FROM aspnet_UsersInRoles WHERE UserId = v_id;
    SET p_NumTablesDeletedFrom = p_NumTablesDeletedFrom + (ROW_COUNT() > 0);
  END IF;
  IF p_TablesToDeleteFrom & 4 THEN
    DELETE FROM aspnet_Profile WHERE UserId = v_id;
    SET p_NumTablesDeletedFrom = p_NumTablesDeletedFrom + (ROW_COUNT() > 0);
  END IF;
  IF p_TablesToDeleteFrom & 15 = 15 THEN
    DELETE FROM aspnet_Users WHERE UserId = v_id;
    SET p_NumTablesDeletedFrom = p_NumTablesDeletedFrom + (ROW_COUNT() > 0);
  END IF;
  SET p_RETURN_VALUE = 0;
END //

CREATE PROCEDURE aspnet_Roles_CreateRole(p_ApplicationName VARCHAR(256), p_RoleName VARCHAR(256), OUT p_RETURN_VALUE INT)
proc: BEGIN
  DECLARE v_app CHAR(36) CHARACTER SET ascii;
  IF aspnet_RoleId(p_ApplicationName, p_RoleName) IS NOT NULL THEN SET p_RETURN_VALUE = 1; LEAVE proc; END IF;
  CALL aspnet_Applications_CreateApplication(p_ApplicationName, v_app);
  INSERT INTO aspnet_Roles (ApplicationId, RoleId, RoleName, LoweredRoleName) VALUES (v_app, UUID(), p_RoleName, LOWER(p_RoleName));
  SET p_RETURN_VALUE = 0;
END //

CREATE PROCEDURE aspnet_Roles_DeleteRole(p_ApplicationName VARCHAR(256), p_RoleName VARCHAR(256),
  p_DeleteOnlyIfRoleIsEmpty TINYINT(1), OUT p_RETURN_VALUE INT)
proc: BEGIN
  DECLARE v_role CHAR(36) CHARACTER SET ascii DEFAULT aspnet_RoleId(p_ApplicationName, p_RoleName);
  IF v_role IS NULL THEN SET p_RETURN_VALUE = 1; LEAVE proc; END IF;
  IF p_DeleteOnlyIfRoleIsEmpty <> 0 AND EXISTS(SELECT * FROM aspnet_UsersInRoles WHERE RoleId = v_role) THEN
    SET p_RETURN_VALUE = 2; LEAVE proc;
  END IF;
  DELETE FROM aspnet_UsersInRoles WHERE RoleId = v_role;
  DELETE FROM aspnet_Roles WHERE RoleId = v_role;
  SET p_RETURN_VALUE = 0;
END //

CREATE PROCEDURE aspnet_Roles_RoleExists(p_ApplicationName VARCHAR(256), p_RoleName VARCHAR(256), OUT p_RETURN_VALUE INT)
SET p_RETURN_VALUE = aspnet_RoleId(p_ApplicationName, p_RoleName) IS NOT NULL //

CREATE PROCEDURE aspnet_Roles_GetAllRoles(p_ApplicationName VARCHAR(256))
SELECT r.RoleName FROM aspnet_Applications a JOIN aspnet_Roles r ON r.ApplicationId = a.ApplicationId
WHERE a.LoweredApplicationName = LOWER(p_ApplicationName) ORDER BY r.RoleName //

-- p_UserNames and p_RoleNames are comma-separated lists. Users not yet there are created.
CREATE PROCEDURE aspnet_UsersInRoles_AddUsersToRoles(p_ApplicationName VARCHAR(256), p_UserNames VARCHAR(4000),
  p_RoleNames VARCHAR(4000), p_CurrentTimeUtc DATETIME(3), OUT p_RETURN_VALUE INT)
proc: BEGIN
  DECLARE v_app CHAR(36) CHARACTER SET ascii;
  DECLARE v_rest VARCHAR(4000) DEFAULT p_UserNames;
  DECLARE v_name VARCHAR(256);
  CALL aspnet_Applications_CreateApplication(p_ApplicationName, v_app);
  IF (SELECT COUNT(*) FROM aspnet_Roles WHERE ApplicationId = v_app AND FIND_IN_SET(LoweredRoleName, LOWER(p_RoleNames)))
      < LENGTH(p_RoleNames) - LENGTH(REPLACE(p_RoleNames, ',', '')) + 1 THEN
    SET p_RETURN_VALUE = 2; LEAVE proc;
  END IF;
  WHILE v_rest <> '' DO
    SET v_name = SUBSTRING_INDEX(v_rest, ',', 1), v_rest = SUBSTRING(v_rest, LENGTH(v_name) + 2);
    INSERT IGNORE INTO aspnet_Users (ApplicationId, UserId, UserName, LoweredUserName, IsAnonymous, LastActivityDate)
      VALUES (v_app, UUID(), v_name, LOWER(v_name), 0, p_CurrentTimeUtc);
  END WHILE;
  IF EXISTS(SELECT * FROM aspnet_UsersInRoles ur JOIN aspnet_Users u ON u.UserId = ur.UserId JOIN aspnet_Roles r ON r.RoleId = ur.RoleId
      WHERE u.ApplicationId = v_app AND FIND_IN_SET(u.LoweredUserName, LOWER(p_UserNames))
        AND FIND_IN_SET(r.LoweredRoleName, LOWER(p_RoleNames))) THEN
    SET p_RETURN_VALUE = 3; LEAVE proc;
  END IF;
  INSERT INTO aspnet_UsersInRoles (UserId, RoleId)
    SELECT u.UserId, r.RoleId FROM aspnet_Users u JOIN aspnet_Roles r ON r.ApplicationId = u.ApplicationId
    WHERE u.ApplicationId = v_app AND FIND_IN_SET(u.LoweredUserName, LOWER(p_UserNames))
      AND FIND_IN_SET(r.LoweredRoleName, LOWER(p_RoleNames));
  SET p_RETURN_VALUE = 0;
END //

CREATE PROCEDURE aspnet_UsersInRoles_RemoveUsersFromRoles(p_ApplicationName VARCHAR(256), p_UserNames VARCHAR(4000),
  p_RoleNames VARCHAR(4000), OUT p_RETURN_VALUE INT)
proc: BEGIN
  DECLARE v_app CHAR(36) CHARACTER SET ascii DEFAULT (SELECT ApplicationId FROM aspnet_Applications WHERE LoweredApplicationName = LOWER(p_ApplicationName));
  DECLARE v_users INT DEFAULT LENGTH(p_UserNames) - LENGTH(REPLACE(p_UserNames, ',', '')) + 1;
  DECLARE v_roles INT DEFAULT LENGTH(p_RoleNames) - LENGTH(REPLACE(p_RoleNames, ',', '')) + 1;
  IF (SELECT COUNT(*) FROM aspnet_Users WHERE ApplicationId = v_app AND FIND_IN_SET(LoweredUserName, LOWER(p_UserNames))) < v_users THEN
    SET p_RETURN_VALUE = 1; LEAVE proc;
  END IF;
  IF (SELECT COUNT(*) FROM aspnet_Roles WHERE ApplicationId = v_app AND FIND_IN_SET(LoweredRoleName, LOWER(p_RoleNames))) < v_roles THEN
    SET p_RETURN_VALUE = 2; LEAVE proc;
  END IF;
  IF (SELECT COUNT(*) FROM aspnet_UsersInRoles ur JOIN aspnet_Users u ON u.UserId = ur.UserId JOIN aspnet_Roles r ON r.RoleId = ur.RoleId
      WHERE u.ApplicationId = v_app AND FIND_IN_SET(u.LoweredUserName, LOWER(p_UserNames))
        AND FIND_IN_SET(r.LoweredRoleName, LOWER(p_RoleNames))) < v_users * v_roles THEN
    SET p_RETURN_VALUE = 3; LEAVE proc;
  END IF;
  DELETE ur FROM aspnet_UsersInRoles ur JOIN aspnet_Users u ON u.UserId = ur.UserId JOIN aspnet_Roles r ON r.RoleId = ur.RoleId
  WHERE u.ApplicationId = v_app AND FIND_IN_SET(u.LoweredUserName, LOWER(p_UserNames))
    AND FIND_IN_SET(r.LoweredRoleName, LOWER(p_RoleNames));
  SET p_RETURN_VALUE = 0;
END //

CREATE PROCEDURE aspnet_UsersInRoles_IsUserInRole(p_ApplicationName VARCHAR(256), p_UserName VARCHAR(256),
  p_RoleName VARCHAR(256), OUT p_RETURN_VALUE INT)
BEGIN
  DECLARE v_id CHAR(36) CHARACTER SET ascii DEFAULT aspnet_UserId(p_ApplicationName, p_UserName);
  DECLARE v_role CHAR(36) CHARACTER SET ascii DEFAULT aspnet_RoleId(p_ApplicationName, p_RoleName);
  SET p_RETURN_VALUE = CASE WHEN v_id IS NULL THEN 2 WHEN v_role IS NULL THEN 3
    WHEN EXISTS(SELECT * FROM aspnet_UsersInRoles WHERE UserId = v_id AND RoleId = v_role) THEN 1 ELSE 0 END;
END //

CREATE PROCEDURE aspnet_UsersInRoles_GetRolesForUser(p_ApplicationName VARCHAR(256), p_UserName VARCHAR(256))
SELECT r.RoleName FROM aspnet_UsersInRoles ur JOIN aspnet_Roles r ON r.RoleId = ur.RoleId
WHERE ur.UserId = aspnet_UserId(p_ApplicationName, p_UserName) ORDER BY r.RoleName //

CREATE PROCEDURE aspnet_UsersInRoles_FindUsersInRole(p_ApplicationName VARCHAR(256), p_RoleName VARCHAR(256),
  p_UserNameToMatch VARCHAR(256))
SELECT u.UserName FROM aspnet_UsersInRoles ur JOIN aspnet_Users u ON u.UserId = ur.UserId
WHERE ur.RoleId = aspnet_RoleId(p_ApplicationName, p_RoleName)
  AND u.LoweredUserName LIKE LOWER(IFNULL(p_UserNameToMatch, '%')) ORDER BY u.UserName //

CREATE PROCEDURE aspnet_UsersInRoles_GetUsersInRoles(p_ApplicationName VARCHAR(256), p_RoleName VARCHAR(256))
CALL aspnet_UsersInRoles_FindUsersInRole(p_ApplicationName, p_RoleName, NULL) //

CREATE PROCEDURE aspnet_Profile_GetProperties(p_ApplicationName VARCHAR(256), p_UserName VARCHAR(256), p_CurrentTimeUtc DATETIME(3))
BEGIN
  DECLARE v_id CHAR(36) CHARACTER SET ascii DEFAULT aspnet_UserId(p_ApplicationName, p_UserName);
  SELECT PropertyNames, PropertyValuesString, PropertyValuesBinary FROM aspnet_Profile WHERE UserId = v_id;
  IF FOUND_ROWS() > 0 THEN
    UPDATE aspnet_Users SET LastActivityDate = p_CurrentTimeUtc WHERE UserId = v_id;
  END IF;
END //

CREATE PROCEDURE aspnet_Profile_SetProperties(p_ApplicationName VARCHAR(256), p_PropertyNames LONGTEXT,
  p_PropertyValuesString LONGTEXT, p_PropertyValuesBinary LONGBLOB, p_UserName VARCHAR(256), p_IsUserAnonymous TINYINT(1),
  p_CurrentTimeUtc DATETIME(3), OUT p_RETURN_VALUE INT)
BEGIN
  DECLARE v_app CHAR(36) CHARACTER SET ascii;
  DECLARE v_id CHAR(36) CHARACTER SET ascii DEFAULT aspnet_UserId(p_ApplicationName, p_UserName);
  IF v_id IS NULL THEN
    CALL aspnet_Applications_CreateApplication(p_ApplicationName, v_app);
    SET v_id = UUID();
    INSERT INTO aspnet_Users (ApplicationId, UserId, UserName, LoweredUserName, IsAnonymous, LastActivityDate)
      VALUES (v_app, v_id, p_UserName, LOWER(p_UserName), IFNULL(p_IsUserAnonymous, 0), p_CurrentTimeUtc);
  ELSE
    UPDATE aspnet_Users SET LastActivityDate = p_CurrentTimeUtc WHERE UserId = v_id;
  END IF;
  REPLACE INTO aspnet_Profile (UserId, PropertyNames, PropertyValuesString, PropertyValuesBinary, LastUpdatedDate)
    VALUES (v_id, p_PropertyNames, p_PropertyValuesString, IFNULL(p_PropertyValuesBinary, ''), p_CurrentTimeUtc);
  SET p_RETURN_VALUE = 0;
END //

-- the users whose profiles the options select: p_ProfileAuthOptions 0 anonymous, 1 authenticated, 2 all
CREATE FUNCTION aspnet_Profile_Selects(p_ProfileAuthOptions INT, p_IsAnonymous TINYINT(1)) RETURNS INT
RETURN p_ProfileAuthOptions = 2 OR (p_ProfileAuthOptions = 0) = (p_IsAnonymous = 1) //

CREATE PROCEDURE aspnet_Profile_DeleteProfiles(p_ApplicationName VARCHAR(256), p_UserNames VARCHAR(4000), OUT p_RETURN_VALUE INT)
BEGIN
  DELETE p FROM aspnet_Profile p JOIN aspnet_Users u ON u.UserId = p.UserId JOIN aspnet_Applications a ON a.ApplicationId = u.ApplicationId
  WHERE a.LoweredApplicationName = LOWER(p_ApplicationName) AND FIND_IN_SET(u.LoweredUserName, LOWER(p_UserNames));
  SET p_RETURN_VALUE = ROW_COUNT();
END //

CREATE PROCEDURE aspnet_Profile_DeleteInactiveProfiles(p_ApplicationName VARCHAR(256), p_ProfileAuthOptions INT,
  p_InactiveSinceDate DATETIME(3), OUT p_RETURN_VALUE INT)
BEGIN
  DELETE p FROM aspnet_Profile p JOIN aspnet_Users u ON u.UserId = p.UserId JOIN aspnet_Applications a ON a.ApplicationId = u.ApplicationId
  WHERE a.LoweredApplicationName = LOWER(p_ApplicationName) AND u.LastActivityDate <= p_InactiveSinceDate
    AND aspnet_Profile_Selects(p_ProfileAuthOptions, u.IsAnonymous);
  SET p_RETURN_VALUE = ROW_COUNT();
END //

CREATE PROCEDURE aspnet_Profile_GetNumberOfInactiveProfiles(p_ApplicationName VARCHAR(256), p_ProfileAuthOptions INT,
  p_InactiveSinceDate DATETIME(3))
BEGIN
  DECLARE v_n INT;
  SELECT COUNT(*) INTO v_n FROM aspnet_Profile p JOIN aspnet_Users u ON u.UserId = p.UserId
    JOIN aspnet_Applications a ON a.ApplicationId = u.ApplicationId
  WHERE a.LoweredApplicationName = LOWER(p_ApplicationName) AND u.LastActivityDate <= p_InactiveSinceDate
    AND aspnet_Profile_Selects(p_ProfileAuthOptions, u.IsAnonymous);
  SELECT v_n;
END //

-- a page of profiles, then their total number
CREATE PROCEDURE aspnet_Profile_GetProfiles(p_ApplicationName VARCHAR(256), p_ProfileAuthOptions INT, p_PageIndex INT,
  p_PageSize INT, p_UserNameToMatch VARCHAR(256), p_InactiveSinceDate DATETIME(3))
BEGIN
  DECLARE v_offset INT DEFAULT p_PageIndex * p_PageSize;
  DECLARE v_n INT;
  SELECT u.UserName, u.IsAnonymous, u.LastActivityDate, p.LastUpdatedDate,
    CAST(LENGTH(p.PropertyNames) + LENGTH(p.PropertyValuesString) + LENGTH(p.PropertyValuesBinary) AS INT) AS Size
  FROM aspnet_Profile p JOIN aspnet_Users u ON u.UserId = p.UserId JOIN aspnet_Applications a ON a.ApplicationId = u.ApplicationId
  WHERE a.LoweredApplicationName = LOWER(p_ApplicationName) AND aspnet_Profile_Selects(p_ProfileAuthOptions, u.IsAnonymous)
    AND (p_InactiveSinceDate IS NULL OR u.LastActivityDate <= p_InactiveSinceDate)
    AND (p_UserNameToMatch IS NULL OR u.LoweredUserName LIKE LOWER(p_UserNameToMatch))
  ORDER BY u.UserName LIMIT v_offset, p_PageSize;
  SELECT COUNT(*) INTO v_n
  FROM aspnet_Profile p JOIN aspnet_Users u ON u.UserId = p.UserId JOIN aspnet_Applications a ON a.ApplicationId = u.ApplicationId
  WHERE a.LoweredApplicationName = LOWER(p_ApplicationName) AND aspnet_Profile_Selects(p_ProfileAuthOptions, u.IsAnonymous)
    AND (p_InactiveSinceDate IS NULL OR u.LastActivityDate <= p_InactiveSinceDate)
    AND (p_UserNameToMatch IS NULL OR u.LoweredUserName LIKE LOWER(p_UserNameToMatch));
  SELECT v_n;
END //

DELIMITER ;

-- ---------------------------------------------------------------- Data library
-- What the site's TableAdapters (010_ASP/src/SpamCenterDSTableAdapters) call beyond the tables:
-- CHARINDEX for the top-spam-domains report, and getDbVer (the about page's database version).
DELIMITER //

CREATE FUNCTION CHARINDEX(p_find VARCHAR(255), p_in VARCHAR(4000)) RETURNS INT DETERMINISTIC
RETURN LOCATE(p_find, p_in) //

CREATE PROCEDURE getDbVer(OUT p_dbVer VARCHAR(50))
SET p_dbVer = VERSION() //

DELIMITER ;

-- ---------------------------------------------------------------- Manager
-- What the Manager's QueriesTableAdapter (005 ManagerDSTableAdapters) calls. A site's members are
-- the accounts whose address ends in one of its domains (DomainsInSites).
DELIMITER //

CREATE OR REPLACE FUNCTION SiteMember(p_email VARCHAR(256), p_siteID CHAR(36) CHARACTER SET ascii) RETURNS INT
RETURN EXISTS (SELECT 1 FROM DomainsInSites d WHERE d.SiteId = p_siteID AND p_email LIKE CONCAT('%@', d.Domain)) //

CREATE OR REPLACE PROCEDURE purgeDeletedSpam()
BEGIN
  DELETE FROM Messages WHERE deleted = 1;
  SELECT ROW_COUNT();
END //

CREATE OR REPLACE PROCEDURE DeleteSiteMessages(p_siteID CHAR(36) CHARACTER SET ascii, p_days INT)
DELETE g FROM Messages g JOIN aspnet_Membership m ON m.UserId = g.userID
WHERE SiteMember(m.LoweredEmail, p_siteID) AND g.receivedDate < NOW() - INTERVAL p_days DAY //

CREATE OR REPLACE PROCEDURE deleteOldSpam(p_userID CHAR(36) CHARACTER SET ascii, p_days INT)
BEGIN
  DELETE FROM Messages WHERE userID = p_userID AND receivedDate < NOW() - INTERVAL p_days DAY;
  SELECT ROW_COUNT();
END //

CREATE OR REPLACE PROCEDURE DatabaseMaintenance()
OPTIMIZE TABLE Messages //

-- the site's activity of the last day: new and released messages, logins
CREATE OR REPLACE PROCEDURE updateActivity(p_siteID CHAR(36) CHARACTER SET ascii)
INSERT INTO Activity (activityID, siteID, activityDate, newMessages, releasedMessages, logins)
SELECT UUID(), p_siteID, NOW(),
  COUNT(CASE WHEN g.receivedDate > NOW() - INTERVAL 1 DAY THEN 1 END),
  COUNT(CASE WHEN g.released > NOW() - INTERVAL 1 DAY THEN 1 END),
  (SELECT COUNT(*) FROM aspnet_Membership u WHERE SiteMember(u.LoweredEmail, p_siteID) AND u.LastLoginDate > NOW() - INTERVAL 1 DAY)
FROM Messages g JOIN aspnet_Membership m ON m.UserId = g.userID WHERE SiteMember(m.LoweredEmail, p_siteID) //

-- the member's own data; the account itself goes through Membership.DeleteUser
CREATE OR REPLACE PROCEDURE DeleteUser(p_userID CHAR(36) CHARACTER SET ascii)
BEGIN
  DELETE FROM Messages WHERE userID = p_userID;
  DELETE FROM WhiteList WHERE userID = p_userID;
  DELETE FROM BlackList WHERE userID = p_userID;
  DELETE FROM UserGroups WHERE userID = p_userID OR otherID = p_userID;
  DELETE FROM Notifications WHERE UserId = p_userID;
END //

CREATE OR REPLACE PROCEDURE TotalMessageCount(p_userID CHAR(36) CHARACTER SET ascii)
SELECT COUNT(*) FROM Messages WHERE userID = p_userID AND IFNULL(deleted, 0) = 0 //

CREATE OR REPLACE PROCEDURE UpdateMailSent(p_userID CHAR(36) CHARACTER SET ascii)
INSERT INTO Notifications (UserId, lastMessageSent) VALUES (p_userID, NOW())
ON DUPLICATE KEY UPDATE lastMessageSent = NOW() //

DELIMITER ;

-- ---------------------------------------------------------------- Site: seed
-- The site's application and the roles its folders and pages name; nothing else creates them.
INSERT INTO aspnet_Applications (ApplicationName, LoweredApplicationName, ApplicationId)
SELECT '/SpamCenter', '/spamcenter', UUID() FROM DUAL
WHERE NOT EXISTS (SELECT 1 FROM aspnet_Applications WHERE LoweredApplicationName = '/spamcenter');
INSERT INTO aspnet_Roles (ApplicationId, RoleId, RoleName, LoweredRoleName)
SELECT a.ApplicationId, UUID(), r.n, LOWER(r.n)
FROM aspnet_Applications a, (SELECT 'SettingsAdmins' n UNION ALL SELECT 'Admins' UNION ALL SELECT 'Reviewers') r
WHERE a.LoweredApplicationName = '/spamcenter'
  AND NOT EXISTS (SELECT 1 FROM aspnet_Roles x WHERE x.ApplicationId = a.ApplicationId AND x.LoweredRoleName = LOWER(r.n));
