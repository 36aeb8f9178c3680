-- Stands in for the CRM's database: the tables and fields the add-in reads and writes, with a small seed.
-- A column's declared type is the DataType the field list reports (Varchar(n) gives MaxSize n);
-- FieldDropdown marks the fields that are dropdowns and where their values come from.

CREATE TABLE Users (RecordID Integer PRIMARY KEY AUTOINCREMENT, CompanyAccount Varchar(50) NOT NULL, UserName Varchar(50) NOT NULL, Password Varchar(50) NOT NULL, IsActive Boolean NOT NULL);
-- The tables a user may not use: the service answers them with the permission failure.
CREATE TABLE DeniedTable (RecordID Integer PRIMARY KEY AUTOINCREMENT, UserName Varchar(50) NOT NULL, TableName Varchar(50) NOT NULL);
CREATE TABLE FieldDropdown (TableName Varchar(50), FieldName Varchar(50), DropdownFromTable Varchar(50), DropdownDisplayField Varchar(50));

CREATE TABLE Customer (RecordID Integer PRIMARY KEY AUTOINCREMENT, FullName Varchar(100), Name Varchar(50) NOT NULL, CompanyName Varchar(50),
  Salutation Varchar(20), FirstName Varchar(50), MiddleName Varchar(10), LastName Varchar(50),
  BillAddressAddr1 Varchar(50), BillAddressAddr2 Varchar(50), BillAddressAddr3 Varchar(50), BillAddressCity Varchar(50),
  BillAddressState Varchar(20), BillAddressPostalCode Varchar(20), BillAddressCountry Varchar(50),
  Contact Varchar(50), Phone Varchar(20), Fax Varchar(20), AltContact Varchar(50), AltPhone Varchar(20), Email Varchar(100),
  ShipAddressAddr1 Varchar(50), ShipAddressAddr2 Varchar(50), ShipAddressAddr3 Varchar(50), ShipAddressCity Varchar(50),
  ShipAddressState Varchar(20), ShipAddressPostalCode Varchar(20), ShipAddressCountry Varchar(50),
  CustomerType Varchar(50), Terms Varchar(50), SalesRep Varchar(10), SalesTaxCode Varchar(10), SalesTaxItem Varchar(50),
  ResaleNumber Varchar(20), ParentFullName Varchar(100), Campaign Varchar(50), PriceLevel Varchar(50),
  PortalUserName Varchar(50), PortalPassword Varchar(50), AccountNumber Varchar(100), CreditLimit Money,
  PreferredPaymentMethod Varchar(50), JobStatus Varchar(20), JobStartDate DateTime, JobProjectedEndDate DateTime,
  JobEndDate DateTime, JobDesc Varchar(100), JobType Varchar(50), IsLeadStatusOnly Boolean, IsActive Boolean,
  LeadSource Varchar(50), Website Varchar(100), FirstContactDate DateTime);

CREATE TABLE Vendor (RecordID Integer PRIMARY KEY AUTOINCREMENT, FullName Varchar(50), Name Varchar(50) NOT NULL, CompanyName Varchar(50),
  Salutation Varchar(20), FirstName Varchar(50), MiddleName Varchar(10), LastName Varchar(50),
  VendorAddressAddr1 Varchar(50), VendorAddressAddr2 Varchar(50), VendorAddressAddr3 Varchar(50), VendorAddressCity Varchar(50),
  VendorAddressState Varchar(20), VendorAddressPostalCode Varchar(20), VendorAddressCountry Varchar(50),
  Contact Varchar(50), Phone Varchar(20), Fax Varchar(20), AltContact Varchar(50), AltPhone Varchar(20), Email Varchar(100),
  NameOnCheck Varchar(50), VendorType Varchar(50), Terms Varchar(50), AccountNumber Varchar(100), VendorTaxIdent Varchar(20),
  CreditLimit Money, IsVendorEligibleFor1099 Boolean, IsLeadStatusOnly Boolean, IsActive Boolean, LeadSource Varchar(50));

-- Customers and vendors share one run of record numbers, so Entity lists both without clashes.
INSERT INTO sqlite_sequence (name, seq) VALUES ('Customer', 0), ('Vendor', 0);
CREATE TRIGGER CustomerAdded AFTER INSERT ON Customer BEGIN
  UPDATE Customer SET FullName = CASE WHEN NEW.ParentFullName IS NULL THEN NEW.Name ELSE NEW.ParentFullName || ':' || NEW.Name END WHERE RecordID = NEW.RecordID;
  UPDATE sqlite_sequence SET seq = NEW.RecordID WHERE name = 'Vendor' AND seq < NEW.RecordID;
END;
CREATE TRIGGER VendorAdded AFTER INSERT ON Vendor BEGIN
  UPDATE Vendor SET FullName = NEW.Name WHERE RecordID = NEW.RecordID;
  UPDATE sqlite_sequence SET seq = NEW.RecordID WHERE name = 'Customer' AND seq < NEW.RecordID;
END;
CREATE VIEW Entity AS
  SELECT RecordID, 'Customer' AS EntityType, FullName, CompanyName, Contact, Email, Phone FROM Customer
  UNION ALL SELECT RecordID, 'Vendor', FullName, CompanyName, Contact, Email, Phone FROM Vendor;

CREATE TABLE Cases (RecordID Integer PRIMARY KEY AUTOINCREMENT, Subject Varchar(100) NOT NULL, Entity Varchar(100), AssignedTo Varchar(50),
  CaseStatus Varchar(50), CaseOrigin Varchar(50), CasePriority Varchar(50), CaseType Varchar(50), CaseReason Varchar(50),
  ClosedDate DateTime, IsClosedWhenCreated Boolean, ContactName Varchar(100), ContactEmail Varchar(100), ContactPhone Varchar(50),
  Description Text, InternalComments Text, CreatedBy Varchar(50), CreatedDate DateTime, LastModifiedBy Varchar(50), LastModifiedDate DateTime);

CREATE TABLE Opportunity (RecordID Integer PRIMARY KEY AUTOINCREMENT, Name Varchar(100) NOT NULL, Customer Varchar(100), CustomerEmail Varchar(100),
  AssignedTo Varchar(50), OpportunityStage Varchar(50), OpportunityType Varchar(50), LeadSource Varchar(50), Campaign Varchar(50),
  CloseDate DateTime, Amount Money, ProbabilityPercent Double, ExpectedRevenue Money, NextStep Varchar(255), Description Text,
  CreatedBy Varchar(50), CreatedDate DateTime, LastModifiedBy Varchar(50), LastModifiedDate DateTime);
-- CustomerEmail follows the email of the customer named in Customer.
CREATE TRIGGER OpportunityAdded AFTER INSERT ON Opportunity BEGIN
  UPDATE Opportunity SET CustomerEmail = (SELECT Email FROM Entity WHERE FullName = NEW.Customer) WHERE RecordID = NEW.RecordID;
END;
CREATE TRIGGER OpportunityCustomerChanged AFTER UPDATE OF Customer ON Opportunity BEGIN
  UPDATE Opportunity SET CustomerEmail = (SELECT Email FROM Entity WHERE FullName = NEW.Customer) WHERE RecordID = NEW.RecordID;
END;

CREATE TABLE Activity (RecordID Integer PRIMARY KEY AUTOINCREMENT, ActivityType Varchar(50) NOT NULL, Entity Varchar(100), ContactName Varchar(100),
  ContactPhoneNumber Varchar(50), ActivityStatus Varchar(50), AssignedTo Varchar(50), ActivityPriority Varchar(50),
  DueDateStart DateTime, ActualCompletedDate DateTime, Comments Text, EmailSubject Varchar(255), EmailFromName Varchar(100),
  EmailBody Text, Opportunity Integer, Cases Integer, Campaign Varchar(50),
  CreatedBy Varchar(50), CreatedDate DateTime, LastModifiedBy Varchar(50), LastModifiedDate DateTime);

CREATE TABLE ActivityType (RecordID Integer PRIMARY KEY AUTOINCREMENT, ActivityType Varchar(50));
CREATE TABLE ActivityStatus (RecordID Integer PRIMARY KEY AUTOINCREMENT, ActivityStatus Varchar(50));
CREATE TABLE ActivityPriority (RecordID Integer PRIMARY KEY AUTOINCREMENT, ActivityPriority Varchar(50));
CREATE TABLE CaseOrigin (RecordID Integer PRIMARY KEY AUTOINCREMENT, CaseOrigin Varchar(50));
CREATE TABLE CaseStatus (RecordID Integer PRIMARY KEY AUTOINCREMENT, CaseStatus Varchar(50));
CREATE TABLE CasePriority (RecordID Integer PRIMARY KEY AUTOINCREMENT, CasePriority Varchar(50));
CREATE TABLE CaseType (RecordID Integer PRIMARY KEY AUTOINCREMENT, CaseType Varchar(50));
CREATE TABLE CaseReason (RecordID Integer PRIMARY KEY AUTOINCREMENT, CaseReason Varchar(50));
CREATE TABLE OpportunityType (RecordID Integer PRIMARY KEY AUTOINCREMENT, OpportunityType Varchar(50));
CREATE TABLE OpportunityStage (RecordID Integer PRIMARY KEY AUTOINCREMENT, OpportunityStage Varchar(50));
CREATE TABLE LeadSource (RecordID Integer PRIMARY KEY AUTOINCREMENT, LeadSource Varchar(50));
CREATE TABLE JobStatus (RecordID Integer PRIMARY KEY AUTOINCREMENT, JobStatus Varchar(20));
CREATE TABLE Campaign (RecordID Integer PRIMARY KEY AUTOINCREMENT, Name Varchar(50), IsActive Boolean);
CREATE TABLE Terms (RecordID Integer PRIMARY KEY AUTOINCREMENT, Name Varchar(50), IsActive Boolean);
CREATE TABLE SalesRep (RecordID Integer PRIMARY KEY AUTOINCREMENT, Initial Varchar(10), IsActive Boolean);
CREATE TABLE SalesTaxCode (RecordID Integer PRIMARY KEY AUTOINCREMENT, Name Varchar(10), IsActive Boolean);
CREATE TABLE ItemSalesTax (RecordID Integer PRIMARY KEY AUTOINCREMENT, Name Varchar(50), IsActive Boolean);
CREATE TABLE PriceLevel (RecordID Integer PRIMARY KEY AUTOINCREMENT, Name Varchar(50), IsActive Boolean);
CREATE TABLE PaymentMethod (RecordID Integer PRIMARY KEY AUTOINCREMENT, Name Varchar(50), IsActive Boolean);
CREATE TABLE CustomerType (RecordID Integer PRIMARY KEY AUTOINCREMENT, FullName Varchar(50), IsActive Boolean);
CREATE TABLE JobType (RecordID Integer PRIMARY KEY AUTOINCREMENT, FullName Varchar(50), IsActive Boolean);
CREATE TABLE VendorType (RecordID Integer PRIMARY KEY AUTOINCREMENT, FullName Varchar(50), IsActive Boolean);

INSERT INTO Users (CompanyAccount, UserName, Password, IsActive) VALUES ('democo', 'demo', 'demo123', 1);
INSERT INTO FieldDropdown VALUES ('Customer', 'LeadSource', 'LeadSource', 'LeadSource'), ('Vendor', 'LeadSource', 'LeadSource', 'LeadSource');

INSERT INTO ActivityType (ActivityType) VALUES ('Email'), ('Phone Call'), ('Meeting');
INSERT INTO ActivityStatus (ActivityStatus) VALUES ('Not Started'), ('In Progress'), ('Completed');
INSERT INTO ActivityPriority (ActivityPriority) VALUES ('Low'), ('Normal'), ('High');
INSERT INTO CaseOrigin (CaseOrigin) VALUES ('Email'), ('Phone'), ('Web');
INSERT INTO CaseStatus (CaseStatus) VALUES ('Open'), ('On Hold'), ('Closed');
INSERT INTO CasePriority (CasePriority) VALUES ('Low'), ('Normal'), ('High');
INSERT INTO CaseType (CaseType) VALUES ('Question'), ('Problem'), ('Request');
INSERT INTO CaseReason (CaseReason) VALUES ('Billing'), ('Product'), ('Service');
INSERT INTO OpportunityType (OpportunityType) VALUES ('New Business'), ('Existing Business');
INSERT INTO OpportunityStage (OpportunityStage) VALUES ('Prospecting'), ('Proposal'), ('Closed Won'), ('Closed Lost');
INSERT INTO LeadSource (LeadSource) VALUES ('Web'), ('Referral'), ('Trade Show');
INSERT INTO JobStatus (JobStatus) VALUES ('Pending'), ('In progress'), ('Closed');
INSERT INTO Campaign (Name, IsActive) VALUES ('Spring Mailing', 1), ('Trade Show', 1);
INSERT INTO Terms (Name, IsActive) VALUES ('Net 15', 1), ('Net 30', 1), ('Due on receipt', 1);
INSERT INTO SalesRep (Initial, IsActive) VALUES ('DE', 1), ('JS', 1);
INSERT INTO SalesTaxCode (Name, IsActive) VALUES ('Tax', 1), ('Non', 1);
INSERT INTO ItemSalesTax (Name, IsActive) VALUES ('State Tax', 1), ('City Tax', 1);
INSERT INTO PriceLevel (Name, IsActive) VALUES ('Retail', 1), ('Wholesale', 1);
INSERT INTO PaymentMethod (Name, IsActive) VALUES ('Cash', 1), ('Check', 1), ('Visa', 1);
INSERT INTO CustomerType (FullName, IsActive) VALUES ('Retail', 1), ('Wholesale', 1);
INSERT INTO JobType (FullName, IsActive) VALUES ('Installation', 1), ('Repair', 1);
INSERT INTO VendorType (FullName, IsActive) VALUES ('Supplier', 1), ('Contractor', 1);
