-- Sample data, standing in for the bank's records: the accounts of the customer
-- whose org element (501) the sign-in stand-in names in Web.config.
USE dbo;

INSERT INTO hd_Account (AccountId, OrgElementId, FullAccountNumber, AccountType, BranchName, Balance, AccountTypeCode) VALUES
(1, 501, '0101-100200-01', 'Savings', 'Main Street', 2500.00, 71),
(2, 501, '0101-100200-02', 'Current', 'Main Street', 0.00, 72),
(3, 501, '0101-100200-03', 'Fixed Deposit', 'Harbour Road', 10000.00, 75),
(4, 501, '0101-100200-04', 'Savings', 'Harbour Road', 300.00, 71),
(5, 502, '0101-300400-01', 'Savings', 'Main Street', 900.00, 71);
