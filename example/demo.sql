-- Demo data of the example: both RMA types, two customers, two items, a project and a cancelled
-- voucher, dated today and ten days ago.
insert into projmast values (1, 'Service Contract');
insert into glaccts values ('C001', 'Alpha Traders'), ('C002', 'Beta Stores');
insert into icitems values ('I001', 'Laser Printer', 'NOS'), ('I002', 'LED Monitor', 'NOS');
insert into icloca values (1, 'L01', 'Main Store');
insert into glmast values
 (1, 'RMARET', 1, date('now', 'localtime', '-10 days'), 'RMA', 'C001', 'RMA-1001', 1, 0),
 (1, 'RMARET', 2, date('now', 'localtime'), 'RMA', 'C002', 'RMA-1002', null, 0),
 (1, 'RMAISS', 1, date('now', 'localtime'), 'RMA', 'C001', 'RMA-1001', 1, 0),
 (1, 'RMAISS', 2, date('now', 'localtime'), 'RMA', 'C002', 'RMA-1003', null, 1);
insert into ictran (brancode, vochtype, vochno, tranno, locacode, itemcode, qty, drcrsign, netamnt) values
 (1, 'RMARET', 1, 1, 'L01', 'I001', 2, 1, 500),
 (1, 'RMARET', 2, 1, 'L01', 'I001', 1, 1, 250),
 (1, 'RMARET', 2, 2, 'L01', 'I002', 3, 1, 450),
 (1, 'RMAISS', 1, 1, 'L01', 'I001', 2, -1, 500),
 (1, 'RMAISS', 2, 1, 'L01', 'I002', 1, -1, 150);
