-- The tests' data (and the README's example): quotations of November 2026 in branch 1, with a
-- cancelled one, one of another branch and one out of the month.
delete from glmast; delete from ictran; delete from glaccts; delete from icitems; delete from icloca; delete from projmast;
insert into projmast values (1, 'North Tower'), (2, 'South Mall');
insert into glaccts values (1, 'C001', 'Alpha Traders'), (1, 'C002', 'Beta Stores'), (2, 'C009', 'Other Branch Co');
insert into icitems values ('ITM1', 'Widget', 'PCS'), ('ITM2', 'Gadget', 'BOX');
insert into icloca values (1, 'MAIN');
insert into glmast values
 (1, 'SQT', 'Q001', '2026-11-03', 'C001', 'PO-7781', null, 1, 0, 'ADMIN'),
 (1, 'SQT', 'Q002', '2026-11-10', 'C002', 'REF PO-9000 X', 'SO-5', 2, null, 'CLERK'),
 (1, 'SQT', 'Q003', '2026-11-12', 'C001', 'PO-1', null, 1, 1, 'ADMIN'),
 (2, 'SQT', 'Q004', '2026-11-12', 'C009', 'PO-2', null, 1, 0, 'ADMIN'),
 (1, 'SQT', 'Q005', '2026-10-20', 'C001', 'PO-3', null, 1, 0, 'ADMIN');
insert into ictran values
 (1, 'SQT', 'Q001', 1, 'ITM1', 'MAIN', 3, 300, 0, 15, 315),
 (1, 'SQT', 'Q001', 2, 'ITM2', 'MAIN', 5, 100, 10, 4.5, 94.5),
 (1, 'SQT', 'Q002', 1, 'ITM1', 'MAIN', 2, 200, 0, 10, 210),
 (1, 'SQT', 'Q003', 1, 'ITM1', 'MAIN', 7, 700, 0, 35, 735),
 (2, 'SQT', 'Q004', 1, 'ITM1', 'MAIN', 11, 1100, 0, 55, 1155),
 (1, 'SQT', 'Q005', 1, 'ITM1', 'MAIN', 13, 1300, 0, 65, 1365);
