-- The help desk's tables for MariaDB, which stands in for SQL Server: the database dbo holds them.
CREATE DATABASE IF NOT EXISTS dbo;
USE dbo;

CREATE TABLE hd_Account (
    AccountId INT PRIMARY KEY,
    OrgElementId INT NOT NULL,
    FullAccountNumber VARCHAR(30) NOT NULL,
    AccountType VARCHAR(50) NOT NULL,
    BranchName VARCHAR(100) NOT NULL,
    Balance DECIMAL(18, 2) NOT NULL,
    AccountTypeCode INT NOT NULL
);

CREATE TABLE hd_RequestType (
    RequestTypeId INT PRIMARY KEY,
    RequestType VARCHAR(100) NOT NULL
);
INSERT INTO hd_RequestType (RequestTypeId, RequestType) VALUES (1, 'Fund Transfer');

CREATE TABLE hd_RequestStatus (
    RequestStatusId INT PRIMARY KEY,
    StatusText VARCHAR(200) NOT NULL
);
INSERT INTO hd_RequestStatus (RequestStatusId, StatusText) VALUES (701, 'Fund transfer request submitted');

CREATE TABLE hd_RequestFundTransfer (
    RequestId INT AUTO_INCREMENT PRIMARY KEY,
    RequestDateTime DATETIME NOT NULL,
    RequestTypeId INT NOT NULL,
    OrgElementId INT NOT NULL,
    RequestDetails VARCHAR(200) NOT NULL,
    RequestStatusId INT NOT NULL,
    LoginId INT NOT NULL,
    AccountId INT NOT NULL,
    TransferAccountId INT NOT NULL,
    Amount DECIMAL(18, 2) NOT NULL,
    Remarks VARCHAR(500) NOT NULL,
    PaymentOptionId INT NOT NULL,
    StartDate DATETIME NOT NULL,
    FrequencyPeriod INT NOT NULL,
    SchedulePaymentDays INT NOT NULL,
    NoOfPayments INT NOT NULL,
    CreatedBy INT NOT NULL
);

DELIMITER //
CREATE PROCEDURE pr_hd_saveRequestFundTransfer(
    IN p_RequestDateTime DATETIME, IN p_RequestType INT, IN p_OrgElementId INT,
    IN p_RequestDetails VARCHAR(200), IN p_RequestStatusId INT, IN p_LoginId INT,
    IN p_AccountId INT, IN p_TransferAccountId INT, IN p_Amount DECIMAL(18, 2),
    IN p_Remarks TEXT, IN p_PaymentOptionId INT, IN p_Startdate DATETIME,
    IN p_FrequencyPeriod INT, IN p_SchedulePaymentDays INT, IN p_NoOfPayments INT,
    IN p_CreatedBy INT, OUT error VARCHAR(500))
BEGIN
    DECLARE EXIT HANDLER FOR SQLEXCEPTION
    BEGIN
        GET DIAGNOSTICS CONDITION 1 error = MESSAGE_TEXT;
    END;
    INSERT INTO hd_RequestFundTransfer (RequestDateTime, RequestTypeId, OrgElementId, RequestDetails,
        RequestStatusId, LoginId, AccountId, TransferAccountId, Amount, Remarks, PaymentOptionId,
        StartDate, FrequencyPeriod, SchedulePaymentDays, NoOfPayments, CreatedBy)
    VALUES (p_RequestDateTime, p_RequestType, p_OrgElementId, p_RequestDetails,
        p_RequestStatusId, p_LoginId, p_AccountId, p_TransferAccountId, p_Amount, p_Remarks, p_PaymentOptionId,
        p_Startdate, p_FrequencyPeriod, p_SchedulePaymentDays, p_NoOfPayments, p_CreatedBy);
END //
DELIMITER ;
