-- The company tables that RMAViewTran reads, with the columns its queries name.
create table glmast (BranCode int, VochType varchar(10), VochNo int, VochDate datetime, InvcType varchar(10), CorrCode varchar(15), RefNo varchar(25), ProjCode int, IsCancel int);
create table ictran (BranCode int, VochType varchar(10), VochNo int, TranNo int, LocaCode varchar(10), ItemCode varchar(20), Qty decimal(18,3), DrCrSign int, Rate decimal(18,3), Amount decimal(18,2), DiscPct decimal(9,2), DiscAmnt decimal(18,2), StaxPct decimal(9,2), StaxAmnt decimal(18,2), NetAmnt decimal(18,2));
create table glaccts (AcctCode varchar(15), AcctDesc varchar(100));
create table icitems (ItemCode varchar(20), ItemDesc varchar(100), PkngUnit varchar(10));
create table icloca (BranCode int, LocaCode varchar(10), LocaDesc varchar(50));
create table projmast (ProjCode int, ProjDesc varchar(50));
