-- Schema of the payment database: tables and the stored procedures that the model's function
-- imports call (src/Model.ssdl lists each procedure's parameters in this same order).
-- Re-runnable: tables are created when missing, procedures are replaced.

CREATE TABLE IF NOT EXISTS PaymentLog (
  Sn BIGINT NOT NULL AUTO_INCREMENT,
  PaymentLogId VARCHAR(250),
  Amount DECIMAL(18,2),
  PaymentMethod VARCHAR(250),
  PaymentReference VARCHAR(250),
  PaymentStatus INT,
  OriginalPaymentReference VARCHAR(250),
  OriginalPaymentLogId VARCHAR(250),
  ChannelName VARCHAR(250),
  Location VARCHAR(250),
  PaymentDate DATETIME,
  SettlementDate DATETIME,
  InstitutionId VARCHAR(250),
  InstitutionName VARCHAR(250),
  BranchName VARCHAR(250),
  BankName VARCHAR(250),
  CustomerName VARCHAR(250),
  OtherCustomerInfo VARCHAR(250),
  ReceiptNo VARCHAR(250),
  Teller VARCHAR(250),
  CollectionsAccount VARCHAR(250),
  BankCode VARCHAR(250),
  DepositorName VARCHAR(250),
  DepositorSlipNumber VARCHAR(250),
  CustReference VARCHAR(250),
  CustomerPhoneNumber VARCHAR(250),
  CustomerAddress VARCHAR(250),
  PaymentCurrency VARCHAR(250),
  ItemName VARCHAR(250),
  Categorycode VARCHAR(250),
  CategoryName VARCHAR(250),
  ItemQuantity BIGINT,
  ItemCode VARCHAR(250),
  ItemAmount DECIMAL(18,2),
  LeadBankCode VARCHAR(250),
  LeadBankName VARCHAR(250),
  ThirdPartyCode VARCHAR(250),
  ServiceUsername VARCHAR(250),
  FeeName VARCHAR(250),
  ServicePassword VARCHAR(250),
  FTPUsername VARCHAR(250),
  FTPPassword VARCHAR(250),
  TransactionPin VARCHAR(250),
  PRIMARY KEY (Sn),
  KEY IX_PaymentLog_PaymentLogId (PaymentLogId)
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS SMSMessage (
  SMSId INT NOT NULL AUTO_INCREMENT,
  SenderId VARCHAR(250),
  Telephone VARCHAR(250),
  Message VARCHAR(1000),
  Status VARCHAR(250),
  SMSBalance INT,
  SMSDate DATETIME,
  PRIMARY KEY (SMSId)
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS ReversalLog (
  Id BIGINT NOT NULL AUTO_INCREMENT,
  PaymentLogId VARCHAR(250),
  Amount DECIMAL(18,2),
  PaymentMethod VARCHAR(250),
  PaymentReference VARCHAR(250),
  PaymentStatus INT,
  OriginalPaymentReference VARCHAR(250),
  OriginalPaymentLogId VARCHAR(250),
  OriginalAmount DECIMAL(18,2),
  ChannelName VARCHAR(250),
  Location VARCHAR(250),
  PaymentDate DATETIME,
  SettlementDate DATETIME,
  InstitutionId VARCHAR(250),
  InstitutionName VARCHAR(250),
  BranchName VARCHAR(250),
  BankName VARCHAR(250),
  CustomerName VARCHAR(250),
  OtherCustomerInfo VARCHAR(250),
  ReceiptNo VARCHAR(250),
  Teller VARCHAR(250),
  CollectionsAccount VARCHAR(250),
  BankCode VARCHAR(250),
  DepositorName VARCHAR(250),
  DepositorSlipNumber VARCHAR(250),
  CustReference VARCHAR(250),
  CustomerPhoneNumber VARCHAR(250),
  CustomerAddress VARCHAR(250),
  PaymentCurrency VARCHAR(250),
  ItemName VARCHAR(250),
  Categorycode VARCHAR(250),
  CategoryName VARCHAR(250),
  ItemQuantity BIGINT,
  ItemCode VARCHAR(250),
  ItemAmount DECIMAL(18,2),
  LeadBankCode VARCHAR(250),
  LeadBankName VARCHAR(250),
  ServiceUsername VARCHAR(250),
  FeeName VARCHAR(250),
  ServicePassword VARCHAR(250),
  FTPUsername VARCHAR(250),
  FTPPassword VARCHAR(250),
  LogDate DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  PRIMARY KEY (Id)
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS NotificationLog (
  Id BIGINT NOT NULL AUTO_INCREMENT,
  LogMsg VARCHAR(4000),
  NotificationType INT,
  PaymentLogId VARCHAR(250),
  LogDate DATETIME NOT NULL,
  PRIMARY KEY (Id)
) DEFAULT CHARSET=utf8mb4;

DELIMITER //

DROP PROCEDURE IF EXISTS SavePaymentLog //
CREATE PROCEDURE SavePaymentLog(
  IN PaymentLogId VARCHAR(250),
  IN Amount DECIMAL(18,2),
  IN PaymentMethod VARCHAR(250),
  IN PaymentReference VARCHAR(250),
  IN PaymentStatus INT,
  IN OriginalPaymentReference VARCHAR(250),
  IN OriginalPaymentLogId VARCHAR(250),
  IN ChannelName VARCHAR(250),
  IN Location VARCHAR(250),
  IN PaymentDate DATETIME,
  IN SettlementDate DATETIME,
  IN InstitutionId VARCHAR(250),
  IN InstitutionName VARCHAR(250),
  IN BranchName VARCHAR(250),
  IN BankName VARCHAR(250),
  IN CustomerName VARCHAR(250),
  IN OtherCustomerInfo VARCHAR(250),
  IN ReceiptNo VARCHAR(250),
  IN Teller VARCHAR(250),
  IN CollectionsAccount VARCHAR(250),
  IN BankCode VARCHAR(250),
  IN DepositorName VARCHAR(250),
  IN DepositorSlipNumber VARCHAR(250),
  IN CustReference VARCHAR(250),
  IN CustomerPhoneNumber VARCHAR(250),
  IN CustomerAddress VARCHAR(250),
  IN PaymentCurrency VARCHAR(250),
  IN ItemName VARCHAR(250),
  IN Categorycode VARCHAR(250),
  IN CategoryName VARCHAR(250),
  IN ItemQuantity BIGINT,
  IN ItemCode VARCHAR(250),
  IN ItemAmount DECIMAL(18,2),
  IN LeadBankCode VARCHAR(250),
  IN LeadBankName VARCHAR(250),
  IN ServiceUsername VARCHAR(250),
  IN FeeName VARCHAR(250),
  IN ServicePassword VARCHAR(250),
  IN FTPUsername VARCHAR(250),
  IN FTPPassword VARCHAR(250))
BEGIN
  INSERT INTO PaymentLog (PaymentLogId, Amount, PaymentMethod, PaymentReference, PaymentStatus, OriginalPaymentReference, OriginalPaymentLogId, ChannelName, Location, PaymentDate, SettlementDate, InstitutionId, InstitutionName, BranchName, BankName, CustomerName, OtherCustomerInfo, ReceiptNo, Teller, CollectionsAccount, BankCode, DepositorName, DepositorSlipNumber, CustReference, CustomerPhoneNumber, CustomerAddress, PaymentCurrency, ItemName, Categorycode, CategoryName, ItemQuantity, ItemCode, ItemAmount, LeadBankCode, LeadBankName, ServiceUsername, FeeName, ServicePassword, FTPUsername, FTPPassword, TransactionPin)
    VALUES (PaymentLogId, Amount, PaymentMethod, PaymentReference, PaymentStatus, OriginalPaymentReference, OriginalPaymentLogId, ChannelName, Location, PaymentDate, SettlementDate, InstitutionId, InstitutionName, BranchName, BankName, CustomerName, OtherCustomerInfo, ReceiptNo, Teller, CollectionsAccount, BankCode, DepositorName, DepositorSlipNumber, CustReference, CustomerPhoneNumber, CustomerAddress, PaymentCurrency, ItemName, Categorycode, CategoryName, ItemQuantity, ItemCode, ItemAmount, LeadBankCode, LeadBankName, ServiceUsername, FeeName, ServicePassword, FTPUsername, FTPPassword, LPAD(FLOOR(RAND() * 10000000000), 10, '0'));
  SELECT p.* FROM PaymentLog p WHERE p.Sn = LAST_INSERT_ID();
END //

DROP PROCEDURE IF EXISTS SaveReverseLog //
CREATE PROCEDURE SaveReverseLog(
  IN PaymentLogId VARCHAR(250),
  IN Amount DECIMAL(18,2),
  IN PaymentMethod VARCHAR(250),
  IN PaymentReference VARCHAR(250),
  IN PaymentStatus INT,
  IN OriginalPaymentReference VARCHAR(250),
  IN OriginalPaymentLogId VARCHAR(250),
  IN OriginalAmount DECIMAL(18,2),
  IN ChannelName VARCHAR(250),
  IN Location VARCHAR(250),
  IN PaymentDate DATETIME,
  IN SettlementDate DATETIME,
  IN InstitutionId VARCHAR(250),
  IN InstitutionName VARCHAR(250),
  IN BranchName VARCHAR(250),
  IN BankName VARCHAR(250),
  IN CustomerName VARCHAR(250),
  IN OtherCustomerInfo VARCHAR(250),
  IN ReceiptNo VARCHAR(250),
  IN Teller VARCHAR(250),
  IN CollectionsAccount VARCHAR(250),
  IN BankCode VARCHAR(250),
  IN DepositorName VARCHAR(250),
  IN DepositorSlipNumber VARCHAR(250),
  IN CustReference VARCHAR(250),
  IN CustomerPhoneNumber VARCHAR(250),
  IN CustomerAddress VARCHAR(250),
  IN PaymentCurrency VARCHAR(250),
  IN ItemName VARCHAR(250),
  IN Categorycode VARCHAR(250),
  IN CategoryName VARCHAR(250),
  IN ItemQuantity BIGINT,
  IN ItemCode VARCHAR(250),
  IN ItemAmount DECIMAL(18,2),
  IN LeadBankCode VARCHAR(250),
  IN LeadBankName VARCHAR(250),
  IN ServiceUsername VARCHAR(250),
  IN FeeName VARCHAR(250),
  IN ServicePassword VARCHAR(250),
  IN FTPUsername VARCHAR(250),
  IN FTPPassword VARCHAR(250))
BEGIN
  INSERT INTO ReversalLog (PaymentLogId, Amount, PaymentMethod, PaymentReference, PaymentStatus, OriginalPaymentReference, OriginalPaymentLogId, OriginalAmount, ChannelName, Location, PaymentDate, SettlementDate, InstitutionId, InstitutionName, BranchName, BankName, CustomerName, OtherCustomerInfo, ReceiptNo, Teller, CollectionsAccount, BankCode, DepositorName, DepositorSlipNumber, CustReference, CustomerPhoneNumber, CustomerAddress, PaymentCurrency, ItemName, Categorycode, CategoryName, ItemQuantity, ItemCode, ItemAmount, LeadBankCode, LeadBankName, ServiceUsername, FeeName, ServicePassword, FTPUsername, FTPPassword)
    VALUES (PaymentLogId, Amount, PaymentMethod, PaymentReference, PaymentStatus, OriginalPaymentReference, OriginalPaymentLogId, OriginalAmount, ChannelName, Location, PaymentDate, SettlementDate, InstitutionId, InstitutionName, BranchName, BankName, CustomerName, OtherCustomerInfo, ReceiptNo, Teller, CollectionsAccount, BankCode, DepositorName, DepositorSlipNumber, CustReference, CustomerPhoneNumber, CustomerAddress, PaymentCurrency, ItemName, Categorycode, CategoryName, ItemQuantity, ItemCode, ItemAmount, LeadBankCode, LeadBankName, ServiceUsername, FeeName, ServicePassword, FTPUsername, FTPPassword);
END //

DROP PROCEDURE IF EXISTS GetPaymentByPeriod //
CREATE PROCEDURE GetPaymentByPeriod(
  IN PeriodFrom DATETIME,
  IN PeriodTo DATETIME)
BEGIN
  SELECT p.* FROM PaymentLog p
    WHERE (PeriodFrom IS NULL OR DATE(p.PaymentDate) >= DATE(PeriodFrom))
      AND (PeriodTo IS NULL OR DATE(p.PaymentDate) <= DATE(PeriodTo))
    ORDER BY p.PaymentDate DESC;
END //

DROP PROCEDURE IF EXISTS GetPaymentByPaymentLogId //
CREATE PROCEDURE GetPaymentByPaymentLogId(
  IN PaymentLogId BIGINT)
BEGIN
  SELECT p.* FROM PaymentLog p WHERE p.PaymentLogId = CAST(PaymentLogId AS CHAR);
END //

DROP PROCEDURE IF EXISTS GetPaymentByPaymentLogIdAndAmount //
CREATE PROCEDURE GetPaymentByPaymentLogIdAndAmount(
  IN PaymentLogId VARCHAR(250),
  IN Amount DECIMAL(18,2))
BEGIN
  SELECT p.* FROM PaymentLog p WHERE p.PaymentLogId = PaymentLogId AND p.Amount = Amount;
END //

DROP PROCEDURE IF EXISTS GetPaymentByPaymentReference //
CREATE PROCEDURE GetPaymentByPaymentReference(
  IN PaymentReference VARCHAR(250))
BEGIN
  SELECT p.* FROM PaymentLog p WHERE p.PaymentReference = PaymentReference;
END //

DROP PROCEDURE IF EXISTS GetPaymentByName //
CREATE PROCEDURE GetPaymentByName(
  IN Name VARCHAR(250))
BEGIN
  SELECT p.* FROM PaymentLog p WHERE p.CustomerName LIKE CONCAT('%', Name, '%');
END //

DROP PROCEDURE IF EXISTS UpdateNotificationLog //
CREATE PROCEDURE UpdateNotificationLog(
  IN LogMsg VARCHAR(4000),
  IN NotificationType INT,
  IN PaymentLogId VARCHAR(250))
BEGIN
  INSERT INTO NotificationLog (LogMsg, NotificationType, PaymentLogId, LogDate)
    VALUES (LogMsg, NotificationType, PaymentLogId, NOW());
END //

DROP PROCEDURE IF EXISTS GetPaymentLogSummaryByBank //
CREATE PROCEDURE GetPaymentLogSummaryByBank()
BEGIN
  SELECT p.BankName, COUNT(*) AS PaymentCount, SUM(p.Amount) AS TotalAmount
    FROM PaymentLog p GROUP BY p.BankName ORDER BY p.BankName;
END //

DELIMITER ;
