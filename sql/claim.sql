-- The program's own tables in the claim database (ATM43), with the columns that its SQL names.
-- Dates and months that the SQL filters as text are text columns; amounts are DECIMAL.
CREATE TABLE SSO_RPST_SERVICE (
  datacode VARCHAR(20), pcucodeperson VARCHAR(5), pid VARCHAR(15), visitno VARCHAR(15),
  fname NVARCHAR(50), lname NVARCHAR(50), mapright VARCHAR(4), hosmain VARCHAR(5),
  visitdate VARCHAR(10), timestart VARCHAR(8), timeend VARCHAR(8), idcard VARCHAR(13),
  totalCost DECIMAL(10,2), drugcode VARCHAR(10), drugcode24 VARCHAR(24), tcode VARCHAR(24),
  drugname NVARCHAR(255), dose NVARCHAR(100), QTY DECIMAL(10,2), UnitPrice DECIMAL(10,2),
  unitsellcode VARCHAR(3), unitsellname NVARCHAR(50), drugtype VARCHAR(2), chargeitem VARCHAR(2),
  diagcode VARCHAR(6), conti VARCHAR(1), dxtype VARCHAR(2), doctordiag VARCHAR(13),
  dateupdate VARCHAR(19)
);

CREATE TABLE SSO_RPST_SessionID (
  HospCode VARCHAR(5), HospName NVARCHAR(100), GenDT VARCHAR(19), SessionID VARCHAR(4),
  RecordCountTran INT, RecordCountDis INT, RecordCountOP INT, BillTranData VARCHAR(7)
);

CREATE TABLE SSO_RPST_BILLTRAN (
  Station VARCHAR(2), Authcode VARCHAR(20), DTtran VARCHAR(19), Hcode VARCHAR(5),
  Invno VARCHAR(20), Billno VARCHAR(20), HN VARCHAR(15), MemberNo VARCHAR(15),
  Amount DECIMAL(10,2), Paid DECIMAL(10,2), VerCode VARCHAR(10), Tflag VARCHAR(1),
  Pid VARCHAR(13), Name NVARCHAR(100), HMain VARCHAR(5), PayPlan VARCHAR(2),
  ClaimAmt DECIMAL(10,2), OtherPayplan VARCHAR(2), OtherPay DECIMAL(10,2)
);

CREATE TABLE SSO_RPST_BILLTRAN_items (
  Invno VARCHAR(20), SvDate VARCHAR(19), BillMuad VARCHAR(2), LCCode VARCHAR(20),
  STDCode VARCHAR(24), "Desc" NVARCHAR(255), QTY DECIMAL(10,2), UP DECIMAL(10,2),
  ChargeAmt DECIMAL(10,2), ClaimUP DECIMAL(10,2), ClaimAmount DECIMAL(10,2),
  SvRefID VARCHAR(20), ClaimCat VARCHAR(3)
);

CREATE TABLE SSO_RPST_BILLDISP (
  ProviderlD VARCHAR(15), Dispid VARCHAR(20), Invno VARCHAR(20), HN VARCHAR(15),
  PID VARCHAR(13), Prescdt VARCHAR(19), Dispdt VARCHAR(19), Prescb VARCHAR(15), Itemcnt INT,
  ChargeAmt DECIMAL(10,2), ClaimAmt DECIMAL(10,2), Paid DECIMAL(10,2), OtherPay DECIMAL(10,2),
  Reimburser VARCHAR(2), BenefitPlan VARCHAR(2), DispeStat VARCHAR(1), SvID VARCHAR(20),
  DayCover VARCHAR(5)
);

CREATE TABLE SSO_RPST_BILLDISP_items (
  DispID VARCHAR(20), PrdCat VARCHAR(1), Hospdrgid VARCHAR(20), DrgID VARCHAR(24),
  dfsCode VARCHAR(20), dfsText NVARCHAR(255), Packsize VARCHAR(20), sigCode VARCHAR(50),
  sigText NVARCHAR(255), Quantity DECIMAL(10,2), UnitPrice DECIMAL(10,2),
  ChargeAmt DECIMAL(10,2), ReimbPrice DECIMAL(10,2), ReimbAmt DECIMAL(10,2),
  PrdSeCode VARCHAR(1), Claimcont VARCHAR(2), ClaimCat VARCHAR(3), MultiDisp VARCHAR(1),
  SupplyFor VARCHAR(5)
);

CREATE TABLE SSO_RPST_OPServices (
  Invno VARCHAR(20), SvID VARCHAR(20), Class VARCHAR(2), Hcode VARCHAR(5), HN VARCHAR(15),
  Pid VARCHAR(13), CareAccount VARCHAR(1), TypeServ VARCHAR(2), Typeln VARCHAR(1),
  TypeOut VARCHAR(1), DTAppoint VARCHAR(19), SvPID VARCHAR(15), Clinic VARCHAR(2),
  BegDT VARCHAR(19), EndDT VARCHAR(19), LcCode VARCHAR(20), CodeSet VARCHAR(2),
  STDCode VARCHAR(24), SvCharge DECIMAL(10,2), Completion VARCHAR(1), SvTxCode VARCHAR(20),
  ClaimCat VARCHAR(3)
);

CREATE TABLE SSO_RPST_OPx (
  Class VARCHAR(2), SvID VARCHAR(20), SL VARCHAR(1), CodeSet VARCHAR(2), Code VARCHAR(10),
  "Desc" NVARCHAR(255)
);
